Namespace Camera_Setup
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class restore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(restore))
        Me.GroupBoxCameraTye = New System.Windows.Forms.GroupBox()
        Me.ComboBoxCameraTypeRestore = New System.Windows.Forms.ComboBox()
        Me.ButtonAcceptRestore = New System.Windows.Forms.Button()
        Me.LabelFar = New System.Windows.Forms.Label()
        Me.LabelNear = New System.Windows.Forms.Label()
        Me.LabelHight = New System.Windows.Forms.Label()
        Me.NumericUpDownFarSideRestore = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownNearSideRestore = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownHeightRestore = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxPlayerFar = New System.Windows.Forms.TextBox()
        Me.TextBoxPlayerNear = New System.Windows.Forms.TextBox()
        Me.TextBoxPlayerHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxVWideFar = New System.Windows.Forms.TextBox()
        Me.TextBoxVWideNear = New System.Windows.Forms.TextBox()
        Me.TextBoxVWideHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxTV2Far = New System.Windows.Forms.TextBox()
        Me.TextBoxTV2Near = New System.Windows.Forms.TextBox()
        Me.TextBoxTV2Height = New System.Windows.Forms.TextBox()
        Me.TextBoxTV1Far = New System.Windows.Forms.TextBox()
        Me.TextBoxTV1Near = New System.Windows.Forms.TextBox()
        Me.TextBoxTV1Height = New System.Windows.Forms.TextBox()
        Me.TextBoxWideFar = New System.Windows.Forms.TextBox()
        Me.TextBoxWideNear = New System.Windows.Forms.TextBox()
        Me.TextBoxWideHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalLongFar = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalLongNear = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalLongHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalMediumFar = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalMediumNear = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalMediumHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalCloseFar = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalCloseNear = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalCloseHeight = New System.Windows.Forms.TextBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.GroupBoxCameraTye.SuspendLayout()
        CType(Me.NumericUpDownFarSideRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNearSideRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownHeightRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxCameraTye
        '
        Me.GroupBoxCameraTye.Controls.Add(Me.ComboBoxCameraTypeRestore)
        Me.GroupBoxCameraTye.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxCameraTye.Name = "GroupBoxCameraTye"
        Me.GroupBoxCameraTye.Size = New System.Drawing.Size(222, 62)
        Me.GroupBoxCameraTye.TabIndex = 10
        Me.GroupBoxCameraTye.TabStop = False
        Me.GroupBoxCameraTye.Text = "select your Camera Type"
        '
        'ComboBoxCameraTypeRestore
        '
        Me.ComboBoxCameraTypeRestore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCameraTypeRestore.FormattingEnabled = True
        Me.ComboBoxCameraTypeRestore.Items.AddRange(New Object() {"Normal Close", "Normal Medium", "Normal Long", "Wide", "Broadcasting 1", "Broadcasting 2", "Vertical Wide", "Player"})
        Me.ComboBoxCameraTypeRestore.Location = New System.Drawing.Point(6, 27)
        Me.ComboBoxCameraTypeRestore.Name = "ComboBoxCameraTypeRestore"
        Me.ComboBoxCameraTypeRestore.Size = New System.Drawing.Size(206, 21)
        Me.ComboBoxCameraTypeRestore.TabIndex = 2
        '
        'ButtonAcceptRestore
        '
        Me.ButtonAcceptRestore.Location = New System.Drawing.Point(12, 181)
        Me.ButtonAcceptRestore.Name = "ButtonAcceptRestore"
        Me.ButtonAcceptRestore.Size = New System.Drawing.Size(132, 25)
        Me.ButtonAcceptRestore.TabIndex = 21
        Me.ButtonAcceptRestore.Text = "accept ..."
        Me.ButtonAcceptRestore.UseVisualStyleBackColor = True
        '
        'LabelFar
        '
        Me.LabelFar.AutoSize = True
        Me.LabelFar.Location = New System.Drawing.Point(15, 148)
        Me.LabelFar.Name = "LabelFar"
        Me.LabelFar.Size = New System.Drawing.Size(93, 13)
        Me.LabelFar.TabIndex = 20
        Me.LabelFar.Text = "Zoom ( Far Side ):"
        '
        'LabelNear
        '
        Me.LabelNear.AutoSize = True
        Me.LabelNear.Location = New System.Drawing.Point(15, 121)
        Me.LabelNear.Name = "LabelNear"
        Me.LabelNear.Size = New System.Drawing.Size(99, 13)
        Me.LabelNear.TabIndex = 19
        Me.LabelNear.Text = "Zoom ( near Side ):"
        '
        'LabelHight
        '
        Me.LabelHight.AutoSize = True
        Me.LabelHight.Location = New System.Drawing.Point(15, 94)
        Me.LabelHight.Name = "LabelHight"
        Me.LabelHight.Size = New System.Drawing.Size(42, 13)
        Me.LabelHight.TabIndex = 18
        Me.LabelHight.Text = "Height:"
        '
        'NumericUpDownFarSideRestore
        '
        Me.NumericUpDownFarSideRestore.Location = New System.Drawing.Point(142, 140)
        Me.NumericUpDownFarSideRestore.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownFarSideRestore.Name = "NumericUpDownFarSideRestore"
        Me.NumericUpDownFarSideRestore.Size = New System.Drawing.Size(92, 21)
        Me.NumericUpDownFarSideRestore.TabIndex = 17
        Me.NumericUpDownFarSideRestore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDownNearSideRestore
        '
        Me.NumericUpDownNearSideRestore.Location = New System.Drawing.Point(142, 113)
        Me.NumericUpDownNearSideRestore.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownNearSideRestore.Name = "NumericUpDownNearSideRestore"
        Me.NumericUpDownNearSideRestore.Size = New System.Drawing.Size(92, 21)
        Me.NumericUpDownNearSideRestore.TabIndex = 16
        Me.NumericUpDownNearSideRestore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDownHeightRestore
        '
        Me.NumericUpDownHeightRestore.Location = New System.Drawing.Point(142, 86)
        Me.NumericUpDownHeightRestore.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownHeightRestore.Name = "NumericUpDownHeightRestore"
        Me.NumericUpDownHeightRestore.Size = New System.Drawing.Size(92, 21)
        Me.NumericUpDownHeightRestore.TabIndex = 15
        Me.NumericUpDownHeightRestore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxPlayerFar
        '
        Me.TextBoxPlayerFar.Location = New System.Drawing.Point(614, 140)
        Me.TextBoxPlayerFar.Name = "TextBoxPlayerFar"
        Me.TextBoxPlayerFar.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxPlayerFar.TabIndex = 59
        Me.TextBoxPlayerFar.Text = "198"
        '
        'TextBoxPlayerNear
        '
        Me.TextBoxPlayerNear.Location = New System.Drawing.Point(614, 113)
        Me.TextBoxPlayerNear.Name = "TextBoxPlayerNear"
        Me.TextBoxPlayerNear.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxPlayerNear.TabIndex = 58
        Me.TextBoxPlayerNear.Text = "21"
        '
        'TextBoxPlayerHeight
        '
        Me.TextBoxPlayerHeight.Location = New System.Drawing.Point(614, 86)
        Me.TextBoxPlayerHeight.Name = "TextBoxPlayerHeight"
        Me.TextBoxPlayerHeight.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxPlayerHeight.TabIndex = 57
        Me.TextBoxPlayerHeight.Text = "193"
        '
        'TextBoxVWideFar
        '
        Me.TextBoxVWideFar.Location = New System.Drawing.Point(559, 139)
        Me.TextBoxVWideFar.Name = "TextBoxVWideFar"
        Me.TextBoxVWideFar.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxVWideFar.TabIndex = 56
        Me.TextBoxVWideFar.Text = "198"
        '
        'TextBoxVWideNear
        '
        Me.TextBoxVWideNear.Location = New System.Drawing.Point(559, 112)
        Me.TextBoxVWideNear.Name = "TextBoxVWideNear"
        Me.TextBoxVWideNear.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxVWideNear.TabIndex = 55
        Me.TextBoxVWideNear.Text = "128"
        '
        'TextBoxVWideHeight
        '
        Me.TextBoxVWideHeight.Location = New System.Drawing.Point(559, 85)
        Me.TextBoxVWideHeight.Name = "TextBoxVWideHeight"
        Me.TextBoxVWideHeight.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxVWideHeight.TabIndex = 54
        Me.TextBoxVWideHeight.Text = "153"
        '
        'TextBoxTV2Far
        '
        Me.TextBoxTV2Far.Location = New System.Drawing.Point(669, 139)
        Me.TextBoxTV2Far.Name = "TextBoxTV2Far"
        Me.TextBoxTV2Far.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxTV2Far.TabIndex = 53
        '
        'TextBoxTV2Near
        '
        Me.TextBoxTV2Near.Location = New System.Drawing.Point(669, 112)
        Me.TextBoxTV2Near.Name = "TextBoxTV2Near"
        Me.TextBoxTV2Near.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxTV2Near.TabIndex = 52
        '
        'TextBoxTV2Height
        '
        Me.TextBoxTV2Height.Location = New System.Drawing.Point(669, 85)
        Me.TextBoxTV2Height.Name = "TextBoxTV2Height"
        Me.TextBoxTV2Height.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxTV2Height.TabIndex = 51
        Me.TextBoxTV2Height.Text = "95"
        '
        'TextBoxTV1Far
        '
        Me.TextBoxTV1Far.Location = New System.Drawing.Point(504, 139)
        Me.TextBoxTV1Far.Name = "TextBoxTV1Far"
        Me.TextBoxTV1Far.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxTV1Far.TabIndex = 50
        Me.TextBoxTV1Far.Text = "197"
        '
        'TextBoxTV1Near
        '
        Me.TextBoxTV1Near.Location = New System.Drawing.Point(504, 112)
        Me.TextBoxTV1Near.Name = "TextBoxTV1Near"
        Me.TextBoxTV1Near.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxTV1Near.TabIndex = 49
        Me.TextBoxTV1Near.Text = "116"
        '
        'TextBoxTV1Height
        '
        Me.TextBoxTV1Height.Location = New System.Drawing.Point(504, 85)
        Me.TextBoxTV1Height.Name = "TextBoxTV1Height"
        Me.TextBoxTV1Height.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxTV1Height.TabIndex = 48
        Me.TextBoxTV1Height.Text = "11"
        '
        'TextBoxWideFar
        '
        Me.TextBoxWideFar.Location = New System.Drawing.Point(449, 139)
        Me.TextBoxWideFar.Name = "TextBoxWideFar"
        Me.TextBoxWideFar.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxWideFar.TabIndex = 47
        Me.TextBoxWideFar.Text = "197"
        '
        'TextBoxWideNear
        '
        Me.TextBoxWideNear.Location = New System.Drawing.Point(449, 112)
        Me.TextBoxWideNear.Name = "TextBoxWideNear"
        Me.TextBoxWideNear.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxWideNear.TabIndex = 46
        Me.TextBoxWideNear.Text = "95"
        '
        'TextBoxWideHeight
        '
        Me.TextBoxWideHeight.Location = New System.Drawing.Point(449, 85)
        Me.TextBoxWideHeight.Name = "TextBoxWideHeight"
        Me.TextBoxWideHeight.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxWideHeight.TabIndex = 45
        Me.TextBoxWideHeight.Text = "100"
        '
        'TextBoxNormalLongFar
        '
        Me.TextBoxNormalLongFar.Location = New System.Drawing.Point(394, 139)
        Me.TextBoxNormalLongFar.Name = "TextBoxNormalLongFar"
        Me.TextBoxNormalLongFar.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalLongFar.TabIndex = 44
        Me.TextBoxNormalLongFar.Text = "197"
        '
        'TextBoxNormalLongNear
        '
        Me.TextBoxNormalLongNear.Location = New System.Drawing.Point(394, 112)
        Me.TextBoxNormalLongNear.Name = "TextBoxNormalLongNear"
        Me.TextBoxNormalLongNear.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalLongNear.TabIndex = 43
        Me.TextBoxNormalLongNear.Text = "46"
        '
        'TextBoxNormalLongHeight
        '
        Me.TextBoxNormalLongHeight.Location = New System.Drawing.Point(394, 85)
        Me.TextBoxNormalLongHeight.Name = "TextBoxNormalLongHeight"
        Me.TextBoxNormalLongHeight.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalLongHeight.TabIndex = 42
        Me.TextBoxNormalLongHeight.Text = "4"
        '
        'TextBoxNormalMediumFar
        '
        Me.TextBoxNormalMediumFar.Location = New System.Drawing.Point(339, 139)
        Me.TextBoxNormalMediumFar.Name = "TextBoxNormalMediumFar"
        Me.TextBoxNormalMediumFar.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalMediumFar.TabIndex = 41
        Me.TextBoxNormalMediumFar.Text = "197"
        '
        'TextBoxNormalMediumNear
        '
        Me.TextBoxNormalMediumNear.Location = New System.Drawing.Point(339, 112)
        Me.TextBoxNormalMediumNear.Name = "TextBoxNormalMediumNear"
        Me.TextBoxNormalMediumNear.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalMediumNear.TabIndex = 40
        Me.TextBoxNormalMediumNear.Text = "4"
        '
        'TextBoxNormalMediumHeight
        '
        Me.TextBoxNormalMediumHeight.Location = New System.Drawing.Point(339, 85)
        Me.TextBoxNormalMediumHeight.Name = "TextBoxNormalMediumHeight"
        Me.TextBoxNormalMediumHeight.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalMediumHeight.TabIndex = 39
        Me.TextBoxNormalMediumHeight.Text = "230"
        '
        'TextBoxNormalCloseFar
        '
        Me.TextBoxNormalCloseFar.Location = New System.Drawing.Point(284, 139)
        Me.TextBoxNormalCloseFar.Name = "TextBoxNormalCloseFar"
        Me.TextBoxNormalCloseFar.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalCloseFar.TabIndex = 38
        Me.TextBoxNormalCloseFar.Text = "197"
        '
        'TextBoxNormalCloseNear
        '
        Me.TextBoxNormalCloseNear.Location = New System.Drawing.Point(284, 112)
        Me.TextBoxNormalCloseNear.Name = "TextBoxNormalCloseNear"
        Me.TextBoxNormalCloseNear.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalCloseNear.TabIndex = 37
        Me.TextBoxNormalCloseNear.Text = "208"
        '
        'TextBoxNormalCloseHeight
        '
        Me.TextBoxNormalCloseHeight.Location = New System.Drawing.Point(284, 85)
        Me.TextBoxNormalCloseHeight.Name = "TextBoxNormalCloseHeight"
        Me.TextBoxNormalCloseHeight.Size = New System.Drawing.Size(49, 21)
        Me.TextBoxNormalCloseHeight.TabIndex = 36
        Me.TextBoxNormalCloseHeight.Text = "186"
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(161, 181)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(73, 25)
        Me.ButtonClose.TabIndex = 60
        Me.ButtonClose.Text = "close ..."
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'restore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(242, 215)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.TextBoxPlayerFar)
        Me.Controls.Add(Me.TextBoxPlayerNear)
        Me.Controls.Add(Me.TextBoxPlayerHeight)
        Me.Controls.Add(Me.TextBoxVWideFar)
        Me.Controls.Add(Me.TextBoxVWideNear)
        Me.Controls.Add(Me.TextBoxVWideHeight)
        Me.Controls.Add(Me.TextBoxTV2Far)
        Me.Controls.Add(Me.TextBoxTV2Near)
        Me.Controls.Add(Me.TextBoxTV2Height)
        Me.Controls.Add(Me.TextBoxTV1Far)
        Me.Controls.Add(Me.TextBoxTV1Near)
        Me.Controls.Add(Me.TextBoxTV1Height)
        Me.Controls.Add(Me.TextBoxWideFar)
        Me.Controls.Add(Me.TextBoxWideNear)
        Me.Controls.Add(Me.TextBoxWideHeight)
        Me.Controls.Add(Me.TextBoxNormalLongFar)
        Me.Controls.Add(Me.TextBoxNormalLongNear)
        Me.Controls.Add(Me.TextBoxNormalLongHeight)
        Me.Controls.Add(Me.TextBoxNormalMediumFar)
        Me.Controls.Add(Me.TextBoxNormalMediumNear)
        Me.Controls.Add(Me.TextBoxNormalMediumHeight)
        Me.Controls.Add(Me.TextBoxNormalCloseFar)
        Me.Controls.Add(Me.TextBoxNormalCloseNear)
        Me.Controls.Add(Me.TextBoxNormalCloseHeight)
        Me.Controls.Add(Me.ButtonAcceptRestore)
        Me.Controls.Add(Me.LabelFar)
        Me.Controls.Add(Me.LabelNear)
        Me.Controls.Add(Me.LabelHight)
        Me.Controls.Add(Me.NumericUpDownFarSideRestore)
        Me.Controls.Add(Me.NumericUpDownNearSideRestore)
        Me.Controls.Add(Me.NumericUpDownHeightRestore)
        Me.Controls.Add(Me.GroupBoxCameraTye)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "restore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "restore original Camera Settings"
        Me.GroupBoxCameraTye.ResumeLayout(False)
        CType(Me.NumericUpDownFarSideRestore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNearSideRestore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownHeightRestore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxCameraTye As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxCameraTypeRestore As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAcceptRestore As System.Windows.Forms.Button
    Friend WithEvents LabelFar As System.Windows.Forms.Label
    Friend WithEvents LabelNear As System.Windows.Forms.Label
    Friend WithEvents LabelHight As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownFarSideRestore As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownNearSideRestore As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownHeightRestore As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxPlayerFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayerNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayerHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVWideFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVWideNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVWideHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV2Far As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV2Near As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV2Height As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV1Far As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV1Near As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV1Height As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWideFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWideNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWideHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalLongFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalLongNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalLongHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalMediumFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalMediumNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalMediumHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalCloseFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalCloseNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalCloseHeight As System.Windows.Forms.TextBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
End Namespace
