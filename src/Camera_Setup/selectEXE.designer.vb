Namespace Camera_Setup
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class selectEXE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(selectEXE))
        Me.CheckBoxEXE10 = New System.Windows.Forms.CheckBox
        Me.CheckBoxEXE11 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'CheckBoxEXE10
        '
        Me.CheckBoxEXE10.AutoSize = True
        Me.CheckBoxEXE10.Location = New System.Drawing.Point(12, 12)
        Me.CheckBoxEXE10.Name = "CheckBoxEXE10"
        Me.CheckBoxEXE10.Size = New System.Drawing.Size(111, 17)
        Me.CheckBoxEXE10.TabIndex = 0
        Me.CheckBoxEXE10.Text = "PES 2011 EXE 1.0"
        Me.CheckBoxEXE10.UseVisualStyleBackColor = True
        '
        'CheckBoxEXE11
        '
        Me.CheckBoxEXE11.AutoSize = True
        Me.CheckBoxEXE11.Location = New System.Drawing.Point(12, 35)
        Me.CheckBoxEXE11.Name = "CheckBoxEXE11"
        Me.CheckBoxEXE11.Size = New System.Drawing.Size(117, 17)
        Me.CheckBoxEXE11.TabIndex = 1
        Me.CheckBoxEXE11.Text = "PES 2011 EXE 1.01"
        Me.CheckBoxEXE11.UseVisualStyleBackColor = True
        '
        'selectEXE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(136, 65)
        Me.Controls.Add(Me.CheckBoxEXE11)
        Me.Controls.Add(Me.CheckBoxEXE10)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "selectEXE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxEXE10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEXE11 As System.Windows.Forms.CheckBox
End Class
End Namespace
