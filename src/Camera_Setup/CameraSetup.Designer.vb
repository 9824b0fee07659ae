Namespace Camera_Setup
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraSetup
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenEXEToolStripMenuItemcracked = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveEXEToolStripMenuItemcracked = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenEXEToolStripMenuItemDVD = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveEXEToolStripMenuItemDVD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreOriginalSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RestoreOriginalKickOffCinematicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RestorePES2011CameraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadMeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PesonlinedeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModdingwaycomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PescornernetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBoxSelect = New System.Windows.Forms.GroupBox()
        Me.CheckBoxEXEDVD = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEXECrack = New System.Windows.Forms.CheckBox()
        Me.RadioButtonManuell = New System.Windows.Forms.RadioButton()
        Me.RadioButtonINI = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBoxPfad = New System.Windows.Forms.TextBox()
        Me.GroupBoxCameraTye = New System.Windows.Forms.GroupBox()
        Me.ComboBoxCameraType = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelHight = New System.Windows.Forms.Label()
        Me.NumericUpDownHeight = New System.Windows.Forms.NumericUpDown()
        Me.LabelNear = New System.Windows.Forms.Label()
        Me.NumericUpDownNearSide = New System.Windows.Forms.NumericUpDown()
        Me.LabelFar = New System.Windows.Forms.Label()
        Me.NumericUpDownFarSide = New System.Windows.Forms.NumericUpDown()
        Me.ButtonAccept = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelCameraAngel = New System.Windows.Forms.Label()
        Me.NumericUpDownCameraAngel = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxSetAngel = New System.Windows.Forms.CheckBox()
        Me.GroupBoxPenalty = New System.Windows.Forms.GroupBox()
        Me.RadioButtonPenaltyModdingway = New System.Windows.Forms.RadioButton()
        Me.LinkLabelPenalty = New System.Windows.Forms.LinkLabel()
        Me.RadioButtonPenaltyManually = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDownPenaltyManualyHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownPenaltyManualyNear = New System.Windows.Forms.NumericUpDown()
        Me.GroupBoxKickOffCinematics = New System.Windows.Forms.GroupBox()
        Me.RadioButtonIntroModdingway = New System.Windows.Forms.RadioButton()
        Me.LinkLabelMWCinematics = New System.Windows.Forms.LinkLabel()
        Me.RadioButtonDisableCinematics = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBoxPES2010 = New System.Windows.Forms.GroupBox()
        Me.CheckBoximportPES10 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLoadEXE = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEXE10Load = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEXE11Load = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEXEnon10Load = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEXEnon11Load = New System.Windows.Forms.CheckBox()
        Me.TextBoxNormalCloseHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalCloseNear = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalCloseFar = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalMediumHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalMediumNear = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalMediumFar = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalLongHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalLongNear = New System.Windows.Forms.TextBox()
        Me.TextBoxNormalLongFar = New System.Windows.Forms.TextBox()
        Me.TextBoxWideHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxWideNear = New System.Windows.Forms.TextBox()
        Me.TextBoxWideFar = New System.Windows.Forms.TextBox()
        Me.TextBoxTV1Height = New System.Windows.Forms.TextBox()
        Me.TextBoxTV1Near = New System.Windows.Forms.TextBox()
        Me.TextBoxTV1Far = New System.Windows.Forms.TextBox()
        Me.TextBoxTV2Height = New System.Windows.Forms.TextBox()
        Me.TextBoxTV2Near = New System.Windows.Forms.TextBox()
        Me.TextBoxTV2Far = New System.Windows.Forms.TextBox()
        Me.TextBoxVWideHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxVWideNear = New System.Windows.Forms.TextBox()
        Me.TextBoxVWideFar = New System.Windows.Forms.TextBox()
        Me.TextBoxPlayerHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxPlayerNear = New System.Windows.Forms.TextBox()
        Me.TextBoxPlayerFar = New System.Windows.Forms.TextBox()
        Me.TextBoxAngel1 = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyManuallyFar = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyManuallyNear = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyManuallyHeight = New System.Windows.Forms.TextBox()
        Me.TextBoxDummy = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyMW1 = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyMW2 = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyMW3 = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyMW4 = New System.Windows.Forms.TextBox()
        Me.TextBoxPenaltyMW5 = New System.Windows.Forms.TextBox()
        Me.ListBoxAngel1 = New System.Windows.Forms.ListBox()
        Me.ListBoxAngel2 = New System.Windows.Forms.ListBox()
        Me.ListBoxMWCinematic = New System.Windows.Forms.ListBox()
        Me.ListBoxDisableKickOffCine = New System.Windows.Forms.ListBox()
        Me.ListBoxOriginalCinematic = New System.Windows.Forms.ListBox()
        Me.ListBoxPES2010Camera = New System.Windows.Forms.ListBox()
        Me.ListBoxPES2011Camera = New System.Windows.Forms.ListBox()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBoxSelect.SuspendLayout()
        Me.GroupBoxCameraTye.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxPenalty.SuspendLayout()
        Me.GroupBoxKickOffCinematics.SuspendLayout()
        Me.GroupBoxPES2010.SuspendLayout()
        CType(Me.NumericUpDownHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNearSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownFarSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCameraAngel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPenaltyManualyHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPenaltyManualyNear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(520, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenEXEToolStripMenuItemcracked, Me.SaveEXEToolStripMenuItemcracked, Me.OpenEXEToolStripMenuItemDVD, Me.SaveEXEToolStripMenuItemDVD, Me.ToolStripSeparator1, Me.CloseToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'OpenEXEToolStripMenuItemcracked
        '
        Me.OpenEXEToolStripMenuItemcracked.Name = "OpenEXEToolStripMenuItemcracked"
        Me.OpenEXEToolStripMenuItemcracked.Text = "Open EXE (non DVD) ..."
        '
        'SaveEXEToolStripMenuItemcracked
        '
        Me.SaveEXEToolStripMenuItemcracked.Name = "SaveEXEToolStripMenuItemcracked"
        Me.SaveEXEToolStripMenuItemcracked.Text = "Save EXE (non DVD) ..."
        '
        'OpenEXEToolStripMenuItemDVD
        '
        Me.OpenEXEToolStripMenuItemDVD.Name = "OpenEXEToolStripMenuItemDVD"
        Me.OpenEXEToolStripMenuItemDVD.Text = "Open EXE (DVD) ..."
        '
        'SaveEXEToolStripMenuItemDVD
        '
        Me.SaveEXEToolStripMenuItemDVD.Name = "SaveEXEToolStripMenuItemDVD"
        Me.SaveEXEToolStripMenuItemDVD.Text = "Save EXE (DVD) ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreOriginalSettingsToolStripMenuItem, Me.ToolStripSeparator3, Me.RestoreOriginalKickOffCinematicsToolStripMenuItem, Me.ToolStripSeparator4, Me.RestorePES2011CameraToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'RestoreOriginalSettingsToolStripMenuItem
        '
        Me.RestoreOriginalSettingsToolStripMenuItem.Name = "RestoreOriginalSettingsToolStripMenuItem"
        Me.RestoreOriginalSettingsToolStripMenuItem.Text = "Restore original settings"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'RestoreOriginalKickOffCinematicsToolStripMenuItem
        '
        Me.RestoreOriginalKickOffCinematicsToolStripMenuItem.Name = "RestoreOriginalKickOffCinematicsToolStripMenuItem"
        Me.RestoreOriginalKickOffCinematicsToolStripMenuItem.Text = "Restore original KickOff Cinematics"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'RestorePES2011CameraToolStripMenuItem
        '
        Me.RestorePES2011CameraToolStripMenuItem.Name = "RestorePES2011CameraToolStripMenuItem"
        Me.RestorePES2011CameraToolStripMenuItem.Text = "Restore original Camera table"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadMeToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ToolStripSeparator2, Me.PesonlinedeToolStripMenuItem, Me.ModdingwaycomToolStripMenuItem, Me.PescornernetToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ReadMeToolStripMenuItem
        '
        Me.ReadMeToolStripMenuItem.Name = "ReadMeToolStripMenuItem"
        Me.ReadMeToolStripMenuItem.Text = "ReadMe"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'PesonlinedeToolStripMenuItem
        '
        Me.PesonlinedeToolStripMenuItem.Name = "PesonlinedeToolStripMenuItem"
        Me.PesonlinedeToolStripMenuItem.Text = "Community website"
        '
        'ModdingwaycomToolStripMenuItem
        '
        Me.ModdingwaycomToolStripMenuItem.Name = "ModdingwaycomToolStripMenuItem"
        Me.ModdingwaycomToolStripMenuItem.Text = "Modding website"
        '
        'PescornernetToolStripMenuItem
        '
        Me.PescornernetToolStripMenuItem.Name = "PescornernetToolStripMenuItem"
        Me.PescornernetToolStripMenuItem.Text = "Camera community website"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 452)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(520, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "ready"
        '
        'GroupBoxSelect
        '
        Me.GroupBoxSelect.Controls.Add(Me.CheckBoxEXEDVD)
        Me.GroupBoxSelect.Controls.Add(Me.CheckBoxEXECrack)
        Me.GroupBoxSelect.Controls.Add(Me.RadioButtonManuell)
        Me.GroupBoxSelect.Controls.Add(Me.RadioButtonINI)
        Me.GroupBoxSelect.Location = New System.Drawing.Point(12, 32)
        Me.GroupBoxSelect.Name = "GroupBoxSelect"
        Me.GroupBoxSelect.Size = New System.Drawing.Size(240, 98)
        Me.GroupBoxSelect.TabIndex = 2
        Me.GroupBoxSelect.TabStop = False
        Me.GroupBoxSelect.Text = "select your EXE"
        '
        'CheckBoxEXEDVD
        '
        Me.CheckBoxEXEDVD.Location = New System.Drawing.Point(10, 20)
        Me.CheckBoxEXEDVD.Name = "CheckBoxEXEDVD"
        Me.CheckBoxEXEDVD.Size = New System.Drawing.Size(100, 17)
        Me.CheckBoxEXEDVD.TabIndex = 0
        Me.CheckBoxEXEDVD.Text = "DVD EXE"
        Me.CheckBoxEXEDVD.UseVisualStyleBackColor = True
        '
        'CheckBoxEXECrack
        '
        Me.CheckBoxEXECrack.Location = New System.Drawing.Point(120, 20)
        Me.CheckBoxEXECrack.Name = "CheckBoxEXECrack"
        Me.CheckBoxEXECrack.Size = New System.Drawing.Size(110, 17)
        Me.CheckBoxEXECrack.TabIndex = 1
        Me.CheckBoxEXECrack.Text = "non DVD EXE"
        Me.CheckBoxEXECrack.UseVisualStyleBackColor = True
        '
        'RadioButtonManuell
        '
        Me.RadioButtonManuell.Location = New System.Drawing.Point(10, 46)
        Me.RadioButtonManuell.Name = "RadioButtonManuell"
        Me.RadioButtonManuell.Size = New System.Drawing.Size(220, 17)
        Me.RadioButtonManuell.TabIndex = 2
        Me.RadioButtonManuell.Text = "load the settings from the EXE"
        Me.RadioButtonManuell.UseVisualStyleBackColor = True
        '
        'RadioButtonINI
        '
        Me.RadioButtonINI.Location = New System.Drawing.Point(10, 70)
        Me.RadioButtonINI.Name = "RadioButtonINI"
        Me.RadioButtonINI.Size = New System.Drawing.Size(220, 17)
        Me.RadioButtonINI.TabIndex = 3
        Me.RadioButtonINI.Text = "load the settings from the INI File"
        Me.RadioButtonINI.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(264, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(244, 98)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TextBoxPfad
        '
        Me.TextBoxPfad.Location = New System.Drawing.Point(12, 136)
        Me.TextBoxPfad.Name = "TextBoxPfad"
        Me.TextBoxPfad.Size = New System.Drawing.Size(496, 21)
        Me.TextBoxPfad.TabIndex = 4
        '
        'GroupBoxCameraTye
        '
        Me.GroupBoxCameraTye.Controls.Add(Me.ComboBoxCameraType)
        Me.GroupBoxCameraTye.Location = New System.Drawing.Point(12, 164)
        Me.GroupBoxCameraTye.Name = "GroupBoxCameraTye"
        Me.GroupBoxCameraTye.Size = New System.Drawing.Size(240, 56)
        Me.GroupBoxCameraTye.TabIndex = 5
        Me.GroupBoxCameraTye.TabStop = False
        Me.GroupBoxCameraTye.Text = "select your Camera Type"
        '
        'ComboBoxCameraType
        '
        Me.ComboBoxCameraType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCameraType.Items.AddRange(New Object() {"Normal Close", "Normal Medium", "Normal Long", "Wide", "Broadcasting 1", "Broadcasting 2", "Vertical Wide", "Player"})
        Me.ComboBoxCameraType.Location = New System.Drawing.Point(10, 22)
        Me.ComboBoxCameraType.Name = "ComboBoxCameraType"
        Me.ComboBoxCameraType.Size = New System.Drawing.Size(218, 21)
        Me.ComboBoxCameraType.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelHight)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownHeight)
        Me.GroupBox1.Controls.Add(Me.LabelNear)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownNearSide)
        Me.GroupBox1.Controls.Add(Me.LabelFar)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownFarSide)
        Me.GroupBox1.Controls.Add(Me.ButtonAccept)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 226)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 136)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Camera Settings"
        '
        'LabelHight
        '
        Me.LabelHight.Location = New System.Drawing.Point(10, 24)
        Me.LabelHight.Name = "LabelHight"
        Me.LabelHight.Size = New System.Drawing.Size(120, 13)
        Me.LabelHight.TabIndex = 0
        Me.LabelHight.Text = "Height:"
        '
        'NumericUpDownHeight
        '
        Me.NumericUpDownHeight.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownHeight.Location = New System.Drawing.Point(140, 20)
        Me.NumericUpDownHeight.Name = "NumericUpDownHeight"
        Me.NumericUpDownHeight.Size = New System.Drawing.Size(88, 21)
        Me.NumericUpDownHeight.TabIndex = 1
        '
        'LabelNear
        '
        Me.LabelNear.Location = New System.Drawing.Point(10, 51)
        Me.LabelNear.Name = "LabelNear"
        Me.LabelNear.Size = New System.Drawing.Size(120, 13)
        Me.LabelNear.TabIndex = 2
        Me.LabelNear.Text = "Zoom ( near Side ):"
        '
        'NumericUpDownNearSide
        '
        Me.NumericUpDownNearSide.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownNearSide.Location = New System.Drawing.Point(140, 47)
        Me.NumericUpDownNearSide.Name = "NumericUpDownNearSide"
        Me.NumericUpDownNearSide.Size = New System.Drawing.Size(88, 21)
        Me.NumericUpDownNearSide.TabIndex = 3
        '
        'LabelFar
        '
        Me.LabelFar.Location = New System.Drawing.Point(10, 78)
        Me.LabelFar.Name = "LabelFar"
        Me.LabelFar.Size = New System.Drawing.Size(120, 13)
        Me.LabelFar.TabIndex = 4
        Me.LabelFar.Text = "Zoom ( Far Side ):"
        '
        'NumericUpDownFarSide
        '
        Me.NumericUpDownFarSide.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownFarSide.Location = New System.Drawing.Point(140, 74)
        Me.NumericUpDownFarSide.Name = "NumericUpDownFarSide"
        Me.NumericUpDownFarSide.Size = New System.Drawing.Size(88, 21)
        Me.NumericUpDownFarSide.TabIndex = 5
        '
        'ButtonAccept
        '
        Me.ButtonAccept.Location = New System.Drawing.Point(140, 102)
        Me.ButtonAccept.Name = "ButtonAccept"
        Me.ButtonAccept.Size = New System.Drawing.Size(88, 25)
        Me.ButtonAccept.TabIndex = 6
        Me.ButtonAccept.Text = "accept ..."
        Me.ButtonAccept.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelCameraAngel)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownCameraAngel)
        Me.GroupBox2.Controls.Add(Me.CheckBoxSetAngel)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 368)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 76)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Camera Angle"
        '
        'LabelCameraAngel
        '
        Me.LabelCameraAngel.Location = New System.Drawing.Point(10, 24)
        Me.LabelCameraAngel.Name = "LabelCameraAngel"
        Me.LabelCameraAngel.Size = New System.Drawing.Size(120, 13)
        Me.LabelCameraAngel.TabIndex = 0
        Me.LabelCameraAngel.Text = "Angle:"
        '
        'NumericUpDownCameraAngel
        '
        Me.NumericUpDownCameraAngel.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownCameraAngel.Location = New System.Drawing.Point(140, 20)
        Me.NumericUpDownCameraAngel.Name = "NumericUpDownCameraAngel"
        Me.NumericUpDownCameraAngel.Size = New System.Drawing.Size(88, 21)
        Me.NumericUpDownCameraAngel.TabIndex = 1
        '
        'CheckBoxSetAngel
        '
        Me.CheckBoxSetAngel.Location = New System.Drawing.Point(10, 50)
        Me.CheckBoxSetAngel.Name = "CheckBoxSetAngel"
        Me.CheckBoxSetAngel.Size = New System.Drawing.Size(218, 17)
        Me.CheckBoxSetAngel.TabIndex = 2
        Me.CheckBoxSetAngel.Text = "write the Camera Angle on save"
        Me.CheckBoxSetAngel.UseVisualStyleBackColor = True
        '
        'GroupBoxPenalty
        '
        Me.GroupBoxPenalty.Controls.Add(Me.RadioButtonPenaltyModdingway)
        Me.GroupBoxPenalty.Controls.Add(Me.LinkLabelPenalty)
        Me.GroupBoxPenalty.Controls.Add(Me.RadioButtonPenaltyManually)
        Me.GroupBoxPenalty.Controls.Add(Me.Label1)
        Me.GroupBoxPenalty.Controls.Add(Me.NumericUpDownPenaltyManualyHeight)
        Me.GroupBoxPenalty.Controls.Add(Me.Label2)
        Me.GroupBoxPenalty.Controls.Add(Me.NumericUpDownPenaltyManualyNear)
        Me.GroupBoxPenalty.Location = New System.Drawing.Point(264, 164)
        Me.GroupBoxPenalty.Name = "GroupBoxPenalty"
        Me.GroupBoxPenalty.Size = New System.Drawing.Size(244, 128)
        Me.GroupBoxPenalty.TabIndex = 8
        Me.GroupBoxPenalty.TabStop = False
        Me.GroupBoxPenalty.Text = "Penalty Camera"
        '
        'RadioButtonPenaltyModdingway
        '
        Me.RadioButtonPenaltyModdingway.Location = New System.Drawing.Point(10, 20)
        Me.RadioButtonPenaltyModdingway.Name = "RadioButtonPenaltyModdingway"
        Me.RadioButtonPenaltyModdingway.Size = New System.Drawing.Size(170, 17)
        Me.RadioButtonPenaltyModdingway.TabIndex = 0
        Me.RadioButtonPenaltyModdingway.Text = "preset Penalty Camera"
        Me.RadioButtonPenaltyModdingway.UseVisualStyleBackColor = True
        '
        'LinkLabelPenalty
        '
        Me.LinkLabelPenalty.Location = New System.Drawing.Point(186, 21)
        Me.LinkLabelPenalty.Name = "LinkLabelPenalty"
        Me.LinkLabelPenalty.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabelPenalty.TabIndex = 1
        Me.LinkLabelPenalty.Text = "preview"
        '
        'RadioButtonPenaltyManually
        '
        Me.RadioButtonPenaltyManually.Location = New System.Drawing.Point(10, 43)
        Me.RadioButtonPenaltyManually.Name = "RadioButtonPenaltyManually"
        Me.RadioButtonPenaltyManually.Size = New System.Drawing.Size(224, 17)
        Me.RadioButtonPenaltyManually.TabIndex = 2
        Me.RadioButtonPenaltyManually.Text = "set the Penalty Camera manually"
        Me.RadioButtonPenaltyManually.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(26, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Height:"
        '
        'NumericUpDownPenaltyManualyHeight
        '
        Me.NumericUpDownPenaltyManualyHeight.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPenaltyManualyHeight.Location = New System.Drawing.Point(146, 67)
        Me.NumericUpDownPenaltyManualyHeight.Name = "NumericUpDownPenaltyManualyHeight"
        Me.NumericUpDownPenaltyManualyHeight.Size = New System.Drawing.Size(88, 21)
        Me.NumericUpDownPenaltyManualyHeight.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(26, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Zoom:"
        '
        'NumericUpDownPenaltyManualyNear
        '
        Me.NumericUpDownPenaltyManualyNear.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPenaltyManualyNear.Location = New System.Drawing.Point(146, 94)
        Me.NumericUpDownPenaltyManualyNear.Name = "NumericUpDownPenaltyManualyNear"
        Me.NumericUpDownPenaltyManualyNear.Size = New System.Drawing.Size(88, 21)
        Me.NumericUpDownPenaltyManualyNear.TabIndex = 6
        '
        'GroupBoxKickOffCinematics
        '
        Me.GroupBoxKickOffCinematics.Controls.Add(Me.RadioButtonIntroModdingway)
        Me.GroupBoxKickOffCinematics.Controls.Add(Me.LinkLabelMWCinematics)
        Me.GroupBoxKickOffCinematics.Controls.Add(Me.RadioButtonDisableCinematics)
        Me.GroupBoxKickOffCinematics.Controls.Add(Me.Button1)
        Me.GroupBoxKickOffCinematics.Location = New System.Drawing.Point(264, 298)
        Me.GroupBoxKickOffCinematics.Name = "GroupBoxKickOffCinematics"
        Me.GroupBoxKickOffCinematics.Size = New System.Drawing.Size(244, 80)
        Me.GroupBoxKickOffCinematics.TabIndex = 9
        Me.GroupBoxKickOffCinematics.TabStop = False
        Me.GroupBoxKickOffCinematics.Text = "KickOff Cinematics"
        '
        'RadioButtonIntroModdingway
        '
        Me.RadioButtonIntroModdingway.Location = New System.Drawing.Point(10, 20)
        Me.RadioButtonIntroModdingway.Name = "RadioButtonIntroModdingway"
        Me.RadioButtonIntroModdingway.Size = New System.Drawing.Size(170, 17)
        Me.RadioButtonIntroModdingway.TabIndex = 0
        Me.RadioButtonIntroModdingway.Text = "preset KickOff Cinematics"
        Me.RadioButtonIntroModdingway.UseVisualStyleBackColor = True
        '
        'LinkLabelMWCinematics
        '
        Me.LinkLabelMWCinematics.Location = New System.Drawing.Point(186, 21)
        Me.LinkLabelMWCinematics.Name = "LinkLabelMWCinematics"
        Me.LinkLabelMWCinematics.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabelMWCinematics.TabIndex = 1
        Me.LinkLabelMWCinematics.Text = "preview"
        '
        'RadioButtonDisableCinematics
        '
        Me.RadioButtonDisableCinematics.Location = New System.Drawing.Point(10, 43)
        Me.RadioButtonDisableCinematics.Name = "RadioButtonDisableCinematics"
        Me.RadioButtonDisableCinematics.Size = New System.Drawing.Size(170, 17)
        Me.RadioButtonDisableCinematics.TabIndex = 2
        Me.RadioButtonDisableCinematics.Text = "disable KickOff Cinematics"
        Me.RadioButtonDisableCinematics.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(186, 45)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "export"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBoxPES2010
        '
        Me.GroupBoxPES2010.Controls.Add(Me.CheckBoximportPES10)
        Me.GroupBoxPES2010.Location = New System.Drawing.Point(264, 384)
        Me.GroupBoxPES2010.Name = "GroupBoxPES2010"
        Me.GroupBoxPES2010.Size = New System.Drawing.Size(244, 60)
        Me.GroupBoxPES2010.TabIndex = 10
        Me.GroupBoxPES2010.TabStop = False
        Me.GroupBoxPES2010.Text = "import Camera"
        '
        'CheckBoximportPES10
        '
        Me.CheckBoximportPES10.Location = New System.Drawing.Point(10, 26)
        Me.CheckBoximportPES10.Name = "CheckBoximportPES10"
        Me.CheckBoximportPES10.Size = New System.Drawing.Size(224, 17)
        Me.CheckBoximportPES10.TabIndex = 0
        Me.CheckBoximportPES10.Text = "import the 2010 Camera table"
        Me.CheckBoximportPES10.UseVisualStyleBackColor = True
        '
        'Hidden data holders: the flags, the values read from and written to the EXE, and the
        'byte lists. The lists stay empty and the preset boxes hold "0": their game data is not
        'in the repository.
        '
        Me.CheckBoxLoadEXE.Name = "CheckBoxLoadEXE"
        Me.CheckBoxLoadEXE.Visible = False
        Me.CheckBoxEXE10Load.Name = "CheckBoxEXE10Load"
        Me.CheckBoxEXE10Load.Visible = False
        Me.CheckBoxEXE11Load.Name = "CheckBoxEXE11Load"
        Me.CheckBoxEXE11Load.Visible = False
        Me.CheckBoxEXEnon10Load.Name = "CheckBoxEXEnon10Load"
        Me.CheckBoxEXEnon10Load.Visible = False
        Me.CheckBoxEXEnon11Load.Name = "CheckBoxEXEnon11Load"
        Me.CheckBoxEXEnon11Load.Visible = False
        Me.TextBoxNormalCloseHeight.Name = "TextBoxNormalCloseHeight"
        Me.TextBoxNormalCloseHeight.Visible = False
        Me.TextBoxNormalCloseNear.Name = "TextBoxNormalCloseNear"
        Me.TextBoxNormalCloseNear.Visible = False
        Me.TextBoxNormalCloseFar.Name = "TextBoxNormalCloseFar"
        Me.TextBoxNormalCloseFar.Visible = False
        Me.TextBoxNormalMediumHeight.Name = "TextBoxNormalMediumHeight"
        Me.TextBoxNormalMediumHeight.Visible = False
        Me.TextBoxNormalMediumNear.Name = "TextBoxNormalMediumNear"
        Me.TextBoxNormalMediumNear.Visible = False
        Me.TextBoxNormalMediumFar.Name = "TextBoxNormalMediumFar"
        Me.TextBoxNormalMediumFar.Visible = False
        Me.TextBoxNormalLongHeight.Name = "TextBoxNormalLongHeight"
        Me.TextBoxNormalLongHeight.Visible = False
        Me.TextBoxNormalLongNear.Name = "TextBoxNormalLongNear"
        Me.TextBoxNormalLongNear.Visible = False
        Me.TextBoxNormalLongFar.Name = "TextBoxNormalLongFar"
        Me.TextBoxNormalLongFar.Visible = False
        Me.TextBoxWideHeight.Name = "TextBoxWideHeight"
        Me.TextBoxWideHeight.Visible = False
        Me.TextBoxWideNear.Name = "TextBoxWideNear"
        Me.TextBoxWideNear.Visible = False
        Me.TextBoxWideFar.Name = "TextBoxWideFar"
        Me.TextBoxWideFar.Visible = False
        Me.TextBoxTV1Height.Name = "TextBoxTV1Height"
        Me.TextBoxTV1Height.Visible = False
        Me.TextBoxTV1Near.Name = "TextBoxTV1Near"
        Me.TextBoxTV1Near.Visible = False
        Me.TextBoxTV1Far.Name = "TextBoxTV1Far"
        Me.TextBoxTV1Far.Visible = False
        Me.TextBoxTV2Height.Name = "TextBoxTV2Height"
        Me.TextBoxTV2Height.Visible = False
        Me.TextBoxTV2Near.Name = "TextBoxTV2Near"
        Me.TextBoxTV2Near.Visible = False
        Me.TextBoxTV2Far.Name = "TextBoxTV2Far"
        Me.TextBoxTV2Far.Visible = False
        Me.TextBoxVWideHeight.Name = "TextBoxVWideHeight"
        Me.TextBoxVWideHeight.Visible = False
        Me.TextBoxVWideNear.Name = "TextBoxVWideNear"
        Me.TextBoxVWideNear.Visible = False
        Me.TextBoxVWideFar.Name = "TextBoxVWideFar"
        Me.TextBoxVWideFar.Visible = False
        Me.TextBoxPlayerHeight.Name = "TextBoxPlayerHeight"
        Me.TextBoxPlayerHeight.Visible = False
        Me.TextBoxPlayerNear.Name = "TextBoxPlayerNear"
        Me.TextBoxPlayerNear.Visible = False
        Me.TextBoxPlayerFar.Name = "TextBoxPlayerFar"
        Me.TextBoxPlayerFar.Visible = False
        Me.TextBoxAngel1.Name = "TextBoxAngel1"
        Me.TextBoxAngel1.Visible = False
        Me.TextBoxPenaltyManuallyFar.Name = "TextBoxPenaltyManuallyFar"
        Me.TextBoxPenaltyManuallyFar.Visible = False
        Me.TextBoxPenaltyManuallyNear.Name = "TextBoxPenaltyManuallyNear"
        Me.TextBoxPenaltyManuallyNear.Visible = False
        Me.TextBoxPenaltyManuallyHeight.Name = "TextBoxPenaltyManuallyHeight"
        Me.TextBoxPenaltyManuallyHeight.Visible = False
        Me.TextBoxDummy.Name = "TextBoxDummy"
        Me.TextBoxDummy.Text = "0"
        Me.TextBoxDummy.Visible = False
        Me.TextBoxPenaltyMW1.Name = "TextBoxPenaltyMW1"
        Me.TextBoxPenaltyMW1.Text = "0"
        Me.TextBoxPenaltyMW1.Visible = False
        Me.TextBoxPenaltyMW2.Name = "TextBoxPenaltyMW2"
        Me.TextBoxPenaltyMW2.Text = "0"
        Me.TextBoxPenaltyMW2.Visible = False
        Me.TextBoxPenaltyMW3.Name = "TextBoxPenaltyMW3"
        Me.TextBoxPenaltyMW3.Text = "0"
        Me.TextBoxPenaltyMW3.Visible = False
        Me.TextBoxPenaltyMW4.Name = "TextBoxPenaltyMW4"
        Me.TextBoxPenaltyMW4.Text = "0"
        Me.TextBoxPenaltyMW4.Visible = False
        Me.TextBoxPenaltyMW5.Name = "TextBoxPenaltyMW5"
        Me.TextBoxPenaltyMW5.Text = "0"
        Me.TextBoxPenaltyMW5.Visible = False
        Me.ListBoxAngel1.Name = "ListBoxAngel1"
        Me.ListBoxAngel1.Visible = False
        Me.ListBoxAngel2.Name = "ListBoxAngel2"
        Me.ListBoxAngel2.Visible = False
        Me.ListBoxMWCinematic.Name = "ListBoxMWCinematic"
        Me.ListBoxMWCinematic.Visible = False
        Me.ListBoxDisableKickOffCine.Name = "ListBoxDisableKickOffCine"
        Me.ListBoxDisableKickOffCine.Visible = False
        Me.ListBoxOriginalCinematic.Name = "ListBoxOriginalCinematic"
        Me.ListBoxOriginalCinematic.Visible = False
        Me.ListBoxPES2010Camera.Name = "ListBoxPES2010Camera"
        Me.ListBoxPES2010Camera.Visible = False
        Me.ListBoxPES2011Camera.Name = "ListBoxPES2011Camera"
        Me.ListBoxPES2011Camera.Visible = False
        '
        'CameraSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 474)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBoxSelect, Me.PictureBox1, Me.TextBoxPfad, Me.GroupBoxCameraTye, Me.GroupBox1, Me.GroupBox2, Me.GroupBoxPenalty, Me.GroupBoxKickOffCinematics, Me.GroupBoxPES2010})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxLoadEXE, Me.CheckBoxEXE10Load, Me.CheckBoxEXE11Load, Me.CheckBoxEXEnon10Load, Me.CheckBoxEXEnon11Load, Me.TextBoxNormalCloseHeight, Me.TextBoxNormalCloseNear, Me.TextBoxNormalCloseFar, Me.TextBoxNormalMediumHeight, Me.TextBoxNormalMediumNear, Me.TextBoxNormalMediumFar, Me.TextBoxNormalLongHeight, Me.TextBoxNormalLongNear, Me.TextBoxNormalLongFar, Me.TextBoxWideHeight, Me.TextBoxWideNear, Me.TextBoxWideFar, Me.TextBoxTV1Height, Me.TextBoxTV1Near, Me.TextBoxTV1Far, Me.TextBoxTV2Height, Me.TextBoxTV2Near, Me.TextBoxTV2Far, Me.TextBoxVWideHeight, Me.TextBoxVWideNear, Me.TextBoxVWideFar, Me.TextBoxPlayerHeight, Me.TextBoxPlayerNear, Me.TextBoxPlayerFar, Me.TextBoxAngel1, Me.TextBoxPenaltyManuallyFar, Me.TextBoxPenaltyManuallyNear, Me.TextBoxPenaltyManuallyHeight, Me.TextBoxDummy, Me.TextBoxPenaltyMW1, Me.TextBoxPenaltyMW2, Me.TextBoxPenaltyMW3, Me.TextBoxPenaltyMW4, Me.TextBoxPenaltyMW5, Me.ListBoxAngel1, Me.ListBoxAngel2, Me.ListBoxMWCinematic, Me.ListBoxDisableKickOffCine, Me.ListBoxOriginalCinematic, Me.ListBoxPES2010Camera, Me.ListBoxPES2011Camera})
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "CameraSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Camera Setup"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBoxSelect.ResumeLayout(False)
        Me.GroupBoxSelect.PerformLayout()
        Me.GroupBoxCameraTye.ResumeLayout(False)
        Me.GroupBoxCameraTye.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxPenalty.ResumeLayout(False)
        Me.GroupBoxPenalty.PerformLayout()
        Me.GroupBoxKickOffCinematics.ResumeLayout(False)
        Me.GroupBoxKickOffCinematics.PerformLayout()
        Me.GroupBoxPES2010.ResumeLayout(False)
        Me.GroupBoxPES2010.PerformLayout()
        CType(Me.NumericUpDownHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNearSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownFarSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCameraAngel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPenaltyManualyHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPenaltyManualyNear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
