' Declares the designer half of a Windows Forms window. The constructor calls InitializeComponent,
' Dispose releases the designer's component container before the base form, and the fields hold
' the window's text boxes, menu items and check boxes. Because every control field is declared
' WithEvents, handlers in the other half of the partial class can attach to them with Handles
' clauses.
Namespace PES2012CameraSettings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CameraSettings
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' The control fields below have no initializer, so they hold Nothing until assigned; any code
  ''' that uses them must run only after this constructor returns.
  ''' </summary>
  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    InitializeComponent()
  End Sub

  'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The Finally block makes sure the base form's Dispose still runs even if disposing the
    ' container throws.
    Try
      ' When disposing is False, the call comes from finalization and managed objects such as the
      ' container must not be touched; components can also be Nothing when no container was
      ' created.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' These text boxes hold the angle and modulator values as text; the names, including the
  ''' spelling of TextBoxAnglelLong, must match every Handles clause that refers to them.
  ''' </summary>
  Friend WithEvents TextBoxAngleVertiWide As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxAngleMidRange As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxAnglelLong As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxModulatorLong As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxModulatorMidRange As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxModulatorLiveBroad As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxModulatorPlayer As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxModulatorVertiWide As System.Windows.Forms.TextBox
  ''' <summary>
  ''' Open and Save items come in pairs for each executable variant named in the item.
  ''' </summary>
  Friend WithEvents ToolStripSave101Org As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave101Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripOpen100Original As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave100Org As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripOpen100Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave100Cracked As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' Check boxes come in pairs for each variant, one named cracked and one named org.
  ''' </summary>
  Friend WithEvents CheckBoxEXE100cracked As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBoxEXE100org As System.Windows.Forms.CheckBox
  Friend WithEvents ToolStripOpen102Original As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave102Org As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripOpen102Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave102Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CheckBoxEXE120cracked As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBoxEXE120org As System.Windows.Forms.CheckBox
  Friend WithEvents ToolStripOpen103Original As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave103Org As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripOpen103Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave103Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CheckBoxEXE130cracked As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBoxEXE130org As System.Windows.Forms.CheckBox
  Friend WithEvents ToolStripOpen106Original As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave106Org As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripOpen106Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSave106Cracked As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CheckBoxEXE160cracked As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBoxEXE160org As System.Windows.Forms.CheckBox

End Class
End Namespace
