Namespace Camera_Setup
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class selectEXEnonDVD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBoxEXE11non = New System.Windows.Forms.CheckBox
        Me.CheckBoxEXE10non = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'CheckBoxEXE11non
        '
        Me.CheckBoxEXE11non.AutoSize = True
        Me.CheckBoxEXE11non.Location = New System.Drawing.Point(12, 35)
        Me.CheckBoxEXE11non.Name = "CheckBoxEXE11non"
        Me.CheckBoxEXE11non.Size = New System.Drawing.Size(161, 17)
        Me.CheckBoxEXE11non.TabIndex = 3
        Me.CheckBoxEXE11non.Text = "PES 2011 EXE 1.01 non DVD"
        Me.CheckBoxEXE11non.UseVisualStyleBackColor = True
        '
        'CheckBoxEXE10non
        '
        Me.CheckBoxEXE10non.AutoSize = True
        Me.CheckBoxEXE10non.Location = New System.Drawing.Point(12, 12)
        Me.CheckBoxEXE10non.Name = "CheckBoxEXE10non"
        Me.CheckBoxEXE10non.Size = New System.Drawing.Size(155, 17)
        Me.CheckBoxEXE10non.TabIndex = 2
        Me.CheckBoxEXE10non.Text = "PES 2011 EXE 1.0 non DVD"
        Me.CheckBoxEXE10non.UseVisualStyleBackColor = True
        '
        'selectEXEnonDVD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(174, 61)
        Me.Controls.Add(Me.CheckBoxEXE11non)
        Me.Controls.Add(Me.CheckBoxEXE10non)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "selectEXEnonDVD"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxEXE11non As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEXE10non As System.Windows.Forms.CheckBox
End Class
End Namespace
