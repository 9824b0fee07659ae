Namespace PES2012CameraSettings
Partial Class CameraSettings
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()

        ' Menus: the open and save items carry their version; the flags they set are
        ' CheckBoxEXE100..130 for 1.00..1.03 and CheckBoxEXE160 for 1.06.
        Me.ToolStripOpen100Original = New ToolStripMenuItem("1.00")
        Me.ToolStripOpen101Original = New ToolStripMenuItem("1.01")
        Me.ToolStripOpen102Original = New ToolStripMenuItem("1.02")
        Me.ToolStripOpen103Original = New ToolStripMenuItem("1.03")
        Me.ToolStripOpen106Original = New ToolStripMenuItem("1.06")
        Me.ToolStripOpen100Cracked = New ToolStripMenuItem("1.00")
        Me.ToolStripOpen101Cracked = New ToolStripMenuItem("1.01")
        Me.ToolStripOpen102Cracked = New ToolStripMenuItem("1.02")
        Me.ToolStripOpen103Cracked = New ToolStripMenuItem("1.03")
        Me.ToolStripOpen106Cracked = New ToolStripMenuItem("1.06")
        Me.ToolStripSave100Org = New ToolStripMenuItem("1.00")
        Me.ToolStripSave101Org = New ToolStripMenuItem("1.01")
        Me.ToolStripSave102Org = New ToolStripMenuItem("1.02")
        Me.ToolStripSave103Org = New ToolStripMenuItem("1.03")
        Me.ToolStripSave106Org = New ToolStripMenuItem("1.06")
        Me.ToolStripSave100Cracked = New ToolStripMenuItem("1.00")
        Me.ToolStripSave101Cracked = New ToolStripMenuItem("1.01")
        Me.ToolStripSave102Cracked = New ToolStripMenuItem("1.02")
        Me.ToolStripSave103Cracked = New ToolStripMenuItem("1.03")
        Me.ToolStripSave106Cracked = New ToolStripMenuItem("1.06")
        Me.OpenEXEOriginalToolStripMenuItem = New ToolStripMenuItem("Open EXE original", Nothing, Me.ToolStripOpen100Original, Me.ToolStripOpen101Original, Me.ToolStripOpen102Original, Me.ToolStripOpen103Original, Me.ToolStripOpen106Original)
        Me.OpenEXECrackedToolStripMenuItem = New ToolStripMenuItem("Open EXE cracked", Nothing, Me.ToolStripOpen100Cracked, Me.ToolStripOpen101Cracked, Me.ToolStripOpen102Cracked, Me.ToolStripOpen103Cracked, Me.ToolStripOpen106Cracked)
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.SaveEXEOriginalToolStripMenuItem = New ToolStripMenuItem("Save EXE original", Nothing, Me.ToolStripSave100Org, Me.ToolStripSave101Org, Me.ToolStripSave102Org, Me.ToolStripSave103Org, Me.ToolStripSave106Org)
        Me.SaveEXECrackedToolStripMenuItem = New ToolStripMenuItem("Save EXE cracked", Nothing, Me.ToolStripSave100Cracked, Me.ToolStripSave101Cracked, Me.ToolStripSave102Cracked, Me.ToolStripSave103Cracked, Me.ToolStripSave106Cracked)
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.CloseToolStripMenuItem = New ToolStripMenuItem("Close")
        Me.MenuToolStripMenuItem = New ToolStripMenuItem("Menu", Nothing, Me.OpenEXEOriginalToolStripMenuItem, Me.OpenEXECrackedToolStripMenuItem, Me.ToolStripSeparator1, Me.SaveEXEOriginalToolStripMenuItem, Me.SaveEXECrackedToolStripMenuItem, Me.ToolStripSeparator2, Me.CloseToolStripMenuItem)
        Me.BackupPES2012exeToolStripMenuItem = New ToolStripMenuItem("Backup EXE")
        Me.RestorePES2012CameraToolStripMenuItem = New ToolStripMenuItem("Restore original cameras")
        Me.ToolsToolStripMenuItem = New ToolStripMenuItem("Tools", Nothing, Me.BackupPES2012exeToolStripMenuItem, Me.RestorePES2012CameraToolStripMenuItem)
        Me.ReadmeToolStripMenuItem = New ToolStripMenuItem("Readme")
        Me.AboutToolStripMenuItem = New ToolStripMenuItem("About")
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.PesonlinedeToolStripMenuItem = New ToolStripMenuItem("pes-online.de")
        Me.ToolStripSeparator4 = New ToolStripSeparator()
        Me.PescornernetToolStripMenuItem = New ToolStripMenuItem("pescorner.net")
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.ModdingwaycomToolStripMenuItem = New ToolStripMenuItem("moddingway.com")
        Me.HelpToolStripMenuItem = New ToolStripMenuItem("Help", Nothing, Me.ReadmeToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ToolStripSeparator3, Me.PesonlinedeToolStripMenuItem, Me.ToolStripSeparator4, Me.PescornernetToolStripMenuItem, Me.ToolStripSeparator5, Me.ModdingwaycomToolStripMenuItem)
        Me.MenuStrip1 = New MenuStrip With {.Name = "MenuStrip1"}
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.MenuToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.ToolStripStatusLabel1 = New ToolStripStatusLabel("Open the EXE of your version from the menu.")
        Me.StatusStrip1 = New StatusStrip With {.Name = "StatusStrip1"}
        Me.StatusStrip1.Items.Add(Me.ToolStripStatusLabel1)

        ' The loaded file and its state.
        Me.TextBoxPfad = New TextBox With {.Name = "TextBoxPfad", .Location = New Point(12, 32), .Size = New Size(560, 20), .ReadOnly = True}
        Me.lblLoadGame = New Label With {.Name = "lblLoadGame", .Location = New Point(580, 35), .Size = New Size(190, 17), .Text = "no EXE loaded"}
        Me.lblVersion = New Label With {.Name = "lblVersion", .Location = New Point(12, 470), .AutoSize = True, .Text = "Version " & Application.ProductVersion}

        ' Editor: the camera type and its five byte values.
        Me.ComboBoxCamera = New ComboBox With {.Name = "ComboBoxCamera", .Location = New Point(10, 20), .Size = New Size(200, 21), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.ComboBoxCamera.Items.AddRange(New Object() {"Camera Type: Wide", "Camera Type: Blimp", "Camera Type: Pitch Side", "Camera Type: Vertical Wide", "Camera Type: Player", "Camera Type: Live Broadcasting", "Camera Type: Mid Range", "Camera Type: Long"})
        Me.LabelHight = New Label With {.Name = "LabelHight", .Location = New Point(10, 55), .Size = New Size(120, 17), .Text = "Height:"}
        Me.LabelNear = New Label With {.Name = "LabelNear", .Location = New Point(10, 85), .Size = New Size(120, 17), .Text = "Zoom (near side):"}
        Me.LabelFar = New Label With {.Name = "LabelFar", .Location = New Point(10, 115), .Size = New Size(120, 17), .Text = "Zoom (far side):"}
        Me.LabelCameraAngel = New Label With {.Name = "LabelCameraAngel", .Location = New Point(10, 145), .Size = New Size(120, 17), .Text = "Camera angle:"}
        Me.Label1 = New Label With {.Name = "Label1", .Location = New Point(10, 175), .Size = New Size(120, 17), .Text = "Modulator:"}
        Me.NumericUpDownHeight = New NumericUpDown With {.Name = "NumericUpDownHeight", .Location = New Point(140, 53), .Size = New Size(70, 20), .Minimum = 0, .Maximum = 255}
        Me.NumericUpDownNearSide = New NumericUpDown With {.Name = "NumericUpDownNearSide", .Location = New Point(140, 83), .Size = New Size(70, 20), .Minimum = 0, .Maximum = 255}
        Me.NumericUpDownFarSide = New NumericUpDown With {.Name = "NumericUpDownFarSide", .Location = New Point(140, 113), .Size = New Size(70, 20), .Minimum = 0, .Maximum = 255}
        Me.NumericUpDownCameraAngel = New NumericUpDown With {.Name = "NumericUpDownCameraAngel", .Location = New Point(140, 143), .Size = New Size(70, 20), .Minimum = 0, .Maximum = 255}
        Me.NumericUpDownCameraModulator = New NumericUpDown With {.Name = "NumericUpDownCameraModulator", .Location = New Point(140, 173), .Size = New Size(70, 20), .Minimum = 0, .Maximum = 255}
        Me.CheckBoxSetAngel = New CheckBox With {.Name = "CheckBoxSetAngel", .Location = New Point(10, 203), .Size = New Size(200, 20), .Text = "Set angle"}
        Me.ButtonAccept = New Button With {.Name = "ButtonAccept", .Location = New Point(10, 230), .Size = New Size(200, 25), .Text = "Accept"}
        Me.GroupBoxCameraTye = New GroupBox With {.Name = "GroupBoxCameraTye", .Location = New Point(12, 62), .Size = New Size(222, 268), .Text = "Camera type"}
        Me.GroupBoxCameraTye.Controls.AddRange(New Control() {Me.ComboBoxCamera, Me.LabelHight, Me.LabelNear, Me.LabelFar, Me.LabelCameraAngel, Me.Label1, Me.NumericUpDownHeight, Me.NumericUpDownNearSide, Me.NumericUpDownFarSide, Me.NumericUpDownCameraAngel, Me.NumericUpDownCameraModulator, Me.CheckBoxSetAngel, Me.ButtonAccept})

        ' Import of a camera from the older games.
        Me.CheckBoximportPES10 = New CheckBox With {.Name = "CheckBoximportPES10", .Location = New Point(10, 20), .Size = New Size(200, 20), .Text = "Import camera of 2010"}
        Me.CheckBoximportPES11 = New CheckBox With {.Name = "CheckBoximportPES11", .Location = New Point(10, 45), .Size = New Size(200, 20), .Text = "Import camera of 2011"}
        Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Location = New Point(12, 340), .Size = New Size(222, 75), .Text = "Import"}
        Me.GroupBox2.Controls.AddRange(New Control() {Me.CheckBoximportPES10, Me.CheckBoximportPES11})

        ' Tab "Cameras": every camera's height, near, far, angle and modulator, one row a camera type.
        Me.TextBoxNormalWideHeight = New TextBox With {.Name = "TextBoxNormalWideHeight"}
        Me.TextBoxNormalwideNear = New TextBox With {.Name = "TextBoxNormalwideNear"}
        Me.TextBoxNormalWideFar = New TextBox With {.Name = "TextBoxNormalWideFar"}
        Me.TextBoxAngleWide = New TextBox With {.Name = "TextBoxAngleWide"}
        Me.TextBoxModulatorWide = New TextBox With {.Name = "TextBoxModulatorWide"}
        Me.TextBoxNormalBlimpHeight = New TextBox With {.Name = "TextBoxNormalBlimpHeight"}
        Me.TextBoxNormalBlimpNear = New TextBox With {.Name = "TextBoxNormalBlimpNear"}
        Me.TextBoxNormalBlimpFar = New TextBox With {.Name = "TextBoxNormalBlimpFar"}
        Me.TextBoxAngleBlimp = New TextBox With {.Name = "TextBoxAngleBlimp"}
        Me.TextBoxModulatorBlimp = New TextBox With {.Name = "TextBoxModulatorBlimp"}
        Me.TextBoxPitchHeight = New TextBox With {.Name = "TextBoxPitchHeight"}
        Me.TextBoxPitchNear = New TextBox With {.Name = "TextBoxPitchNear"}
        Me.TextBoxPitchFar = New TextBox With {.Name = "TextBoxPitchFar"}
        Me.TextBoxAnglePitch = New TextBox With {.Name = "TextBoxAnglePitch"}
        Me.TextBoxModulatorPitch = New TextBox With {.Name = "TextBoxModulatorPitch"}
        Me.TextBoxVertWideHeight = New TextBox With {.Name = "TextBoxVertWideHeight"}
        Me.TextBoxVertWideNear = New TextBox With {.Name = "TextBoxVertWideNear"}
        Me.TextBoxVertWideFar = New TextBox With {.Name = "TextBoxVertWideFar"}
        Me.TextBoxAngleVertiWide = New TextBox With {.Name = "TextBoxAngleVertiWide"}
        Me.TextBoxModulatorVertiWide = New TextBox With {.Name = "TextBoxModulatorVertiWide"}
        Me.TextBoxPlayHeight = New TextBox With {.Name = "TextBoxPlayHeight"}
        Me.TextBoxPlayNear = New TextBox With {.Name = "TextBoxPlayNear"}
        Me.TextBoxPlayFar = New TextBox With {.Name = "TextBoxPlayFar"}
        Me.TextBoxAnglePlayer = New TextBox With {.Name = "TextBoxAnglePlayer"}
        Me.TextBoxModulatorPlayer = New TextBox With {.Name = "TextBoxModulatorPlayer"}
        Me.TextBoxLiveBroadHeight = New TextBox With {.Name = "TextBoxLiveBroadHeight"}
        Me.TextBoxLiveBroadNear = New TextBox With {.Name = "TextBoxLiveBroadNear"}
        Me.TextBoxLiveBroadFar = New TextBox With {.Name = "TextBoxLiveBroadFar"}
        Me.TextBoxAngleLiveBroad = New TextBox With {.Name = "TextBoxAngleLiveBroad"}
        Me.TextBoxModulatorLiveBroad = New TextBox With {.Name = "TextBoxModulatorLiveBroad"}
        Me.TextBoxMidRangeHeight = New TextBox With {.Name = "TextBoxMidRangeHeight"}
        Me.TextBoxMidRangeNear = New TextBox With {.Name = "TextBoxMidRangeNear"}
        Me.TextBoxMidRangeFar = New TextBox With {.Name = "TextBoxMidRangeFar"}
        Me.TextBoxAngleMidRange = New TextBox With {.Name = "TextBoxAngleMidRange"}
        Me.TextBoxModulatorMidRange = New TextBox With {.Name = "TextBoxModulatorMidRange"}
        Me.TextBoxLongHeight = New TextBox With {.Name = "TextBoxLongHeight"}
        Me.TextBoxLongNear = New TextBox With {.Name = "TextBoxLongNear"}
        Me.TextBoxLongFar = New TextBox With {.Name = "TextBoxLongFar"}
        Me.TextBoxAnglelLong = New TextBox With {.Name = "TextBoxAnglelLong"}
        Me.TextBoxModulatorLong = New TextBox With {.Name = "TextBoxModulatorLong"}
        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Location = New Point(6, 6), .Size = New Size(500, 300), .Text = "Camera values"}
        Dim grid As TextBox(,) = {
            {Me.TextBoxNormalWideHeight, Me.TextBoxNormalwideNear, Me.TextBoxNormalWideFar, Me.TextBoxAngleWide, Me.TextBoxModulatorWide},
            {Me.TextBoxNormalBlimpHeight, Me.TextBoxNormalBlimpNear, Me.TextBoxNormalBlimpFar, Me.TextBoxAngleBlimp, Me.TextBoxModulatorBlimp},
            {Me.TextBoxPitchHeight, Me.TextBoxPitchNear, Me.TextBoxPitchFar, Me.TextBoxAnglePitch, Me.TextBoxModulatorPitch},
            {Me.TextBoxVertWideHeight, Me.TextBoxVertWideNear, Me.TextBoxVertWideFar, Me.TextBoxAngleVertiWide, Me.TextBoxModulatorVertiWide},
            {Me.TextBoxPlayHeight, Me.TextBoxPlayNear, Me.TextBoxPlayFar, Me.TextBoxAnglePlayer, Me.TextBoxModulatorPlayer},
            {Me.TextBoxLiveBroadHeight, Me.TextBoxLiveBroadNear, Me.TextBoxLiveBroadFar, Me.TextBoxAngleLiveBroad, Me.TextBoxModulatorLiveBroad},
            {Me.TextBoxMidRangeHeight, Me.TextBoxMidRangeNear, Me.TextBoxMidRangeFar, Me.TextBoxAngleMidRange, Me.TextBoxModulatorMidRange},
            {Me.TextBoxLongHeight, Me.TextBoxLongNear, Me.TextBoxLongFar, Me.TextBoxAnglelLong, Me.TextBoxModulatorLong}}
        Dim columns() As String = {"Height", "Near", "Far", "Angle", "Modulator"}
        For c As Integer = 0 To 4
            Me.GroupBox1.Controls.Add(New Label With {.Text = columns(c), .Location = New Point(150 + c * 68, 20), .Size = New Size(64, 17)})
        Next
        For r As Integer = 0 To 7
            Me.GroupBox1.Controls.Add(New Label With {.Text = Me.ComboBoxCamera.Items(r).ToString().Replace("Camera Type: ", ""), .Location = New Point(10, 43 + r * 30), .Size = New Size(135, 17)})
            For c As Integer = 0 To 4
                grid(r, c).Location = New Point(150 + c * 68, 40 + r * 30)
                grid(r, c).Size = New Size(60, 20)
                Me.GroupBox1.Controls.Add(grid(r, c))
            Next
        Next
        Me.TabPage1 = New TabPage("Cameras") With {.Name = "TabPage1"}
        Me.TabPage1.Controls.Add(Me.GroupBox1)

        ' Tab "Replay / Blur": the replay cameras (original EXE only) and the blur effect.
        Me.CheckBoxReplayShot = New CheckBox With {.Name = "CheckBoxReplayShot", .Location = New Point(10, 40), .Size = New Size(120, 20), .Text = "Shot"}
        Me.CheckBoxReplayGoal = New CheckBox With {.Name = "CheckBoxReplayGoal", .Location = New Point(10, 70), .Size = New Size(120, 20), .Text = "Goal"}
        Me.CheckBoxReplayFoul = New CheckBox With {.Name = "CheckBoxReplayFoul", .Location = New Point(10, 100), .Size = New Size(120, 20), .Text = "Foul"}
        Me.CheckBoxReplayOffside = New CheckBox With {.Name = "CheckBoxReplayOffside", .Location = New Point(10, 130), .Size = New Size(120, 20), .Text = "Offside"}
        Me.TextBoxReplayShot = New TextBox With {.Name = "TextBoxReplayShot", .Location = New Point(140, 40), .Size = New Size(60, 20)}
        Me.TextBoxReplayGoal = New TextBox With {.Name = "TextBoxReplayGoal", .Location = New Point(140, 70), .Size = New Size(60, 20)}
        Me.TextBoxReplayFoul = New TextBox With {.Name = "TextBoxReplayFoul", .Location = New Point(140, 100), .Size = New Size(60, 20)}
        Me.TextBoxReplayOffside = New TextBox With {.Name = "TextBoxReplayOffside", .Location = New Point(140, 130), .Size = New Size(60, 20)}
        Me.Label2 = New Label With {.Name = "Label2", .Location = New Point(10, 18), .Size = New Size(120, 17), .Text = "Replay camera on"}
        Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(140, 18), .Size = New Size(80, 17), .Text = "Value"}
        Me.GroupBoxReplay = New GroupBox With {.Name = "GroupBoxReplay", .Location = New Point(6, 6), .Size = New Size(240, 165), .Text = "Replay"}
        Me.GroupBoxReplay.Controls.AddRange(New Control() {Me.Label2, Me.Label3, Me.CheckBoxReplayShot, Me.CheckBoxReplayGoal, Me.CheckBoxReplayFoul, Me.CheckBoxReplayOffside, Me.TextBoxReplayShot, Me.TextBoxReplayGoal, Me.TextBoxReplayFoul, Me.TextBoxReplayOffside})
        Me.CheckBoxBlurEffect = New CheckBox With {.Name = "CheckBoxBlurEffect", .Location = New Point(10, 20), .Size = New Size(120, 20), .Text = "Blur effect"}
        Me.TextBoxBlurEffect = New TextBox With {.Name = "TextBoxBlurEffect", .Location = New Point(140, 20), .Size = New Size(90, 20)}
        Me.TrackBar1 = New TrackBar With {.Name = "TrackBar1", .Location = New Point(10, 50), .Size = New Size(220, 45)}
        Me.GroupBoxBlur = New GroupBox With {.Name = "GroupBoxBlur", .Location = New Point(256, 6), .Size = New Size(240, 105), .Text = "Blur"}
        Me.GroupBoxBlur.Controls.AddRange(New Control() {Me.CheckBoxBlurEffect, Me.TextBoxBlurEffect, Me.TrackBar1})
        Me.TabPage2 = New TabPage("Replay / Blur") With {.Name = "TabPage2"}
        Me.TabPage2.Controls.AddRange(New Control() {Me.GroupBoxReplay, Me.GroupBoxBlur})

        ' Developer tool on tab 2: Button1 lists the 76 bytes of a chosen file, Button2 writes them out.
        Me.Button1 = New Button With {.Name = "Button1", .Location = New Point(10, 20), .Size = New Size(110, 25), .Text = "Read 76 bytes"}
        Me.Button2 = New Button With {.Name = "Button2", .Location = New Point(125, 20), .Size = New Size(110, 25), .Text = "Write list"}
        Me.ListBoxCameras = New ListBox With {.Name = "ListBoxCameras", .Location = New Point(10, 50), .Size = New Size(225, 95)}
        Me.Label4 = New Label With {.Name = "Label4", .Location = New Point(10, 150), .Size = New Size(225, 17), .Text = "Bytes at 17418391"}
        Me.GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Location = New Point(6, 180), .Size = New Size(240, 175), .Text = "Camera block dump"}
        Me.GroupBox3.Controls.AddRange(New Control() {Me.Button1, Me.Button2, Me.ListBoxCameras, Me.Label4})
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabControl1 = New TabControl With {.Name = "TabControl1", .Location = New Point(244, 62), .Size = New Size(524, 353)}
        Me.TabControl1.TabPages.AddRange(New TabPage() {Me.TabPage1, Me.TabPage2})

        ' Hidden state: the loaded version's flag and the camera tables. The 2011 lists hold that game's
        ' factory height, near and far of each view; the other tables are not in this source.
        Me.CheckBoxEXE100org = New CheckBox With {.Name = "CheckBoxEXE100org", .Text = "1.00 original", .Visible = False}
        Me.CheckBoxEXE110org = New CheckBox With {.Name = "CheckBoxEXE110org", .Text = "1.01 original", .Visible = False}
        Me.CheckBoxEXE120org = New CheckBox With {.Name = "CheckBoxEXE120org", .Text = "1.02 original", .Visible = False}
        Me.CheckBoxEXE130org = New CheckBox With {.Name = "CheckBoxEXE130org", .Text = "1.03 original", .Visible = False}
        Me.CheckBoxEXE160org = New CheckBox With {.Name = "CheckBoxEXE160org", .Text = "1.06 original", .Visible = False}
        Me.CheckBoxEXE100cracked = New CheckBox With {.Name = "CheckBoxEXE100cracked", .Text = "1.00 cracked", .Visible = False}
        Me.CheckBoxEXE110cracked = New CheckBox With {.Name = "CheckBoxEXE110cracked", .Text = "1.01 cracked", .Visible = False}
        Me.CheckBoxEXE120cracked = New CheckBox With {.Name = "CheckBoxEXE120cracked", .Text = "1.02 cracked", .Visible = False}
        Me.CheckBoxEXE130cracked = New CheckBox With {.Name = "CheckBoxEXE130cracked", .Text = "1.03 cracked", .Visible = False}
        Me.CheckBoxEXE160cracked = New CheckBox With {.Name = "CheckBoxEXE160cracked", .Text = "1.06 cracked", .Visible = False}
        Me.ListBoxPES12OriginalCameras = New ListBox With {.Name = "ListBoxPES12OriginalCameras", .Visible = False}
        Me.ListBoxPES10Close = New ListBox With {.Name = "ListBoxPES10Close", .Visible = False}
        Me.ListBoxPES10Medium = New ListBox With {.Name = "ListBoxPES10Medium", .Visible = False}
        Me.ListBoxPES10Long = New ListBox With {.Name = "ListBoxPES10Long", .Visible = False}
        Me.ListBoxPES10Wide = New ListBox With {.Name = "ListBoxPES10Wide", .Visible = False}
        Me.ListBoxPES10Broad1 = New ListBox With {.Name = "ListBoxPES10Broad1", .Visible = False}
        Me.ListBoxPES10Broad2 = New ListBox With {.Name = "ListBoxPES10Broad2", .Visible = False}
        Me.ListBoxPES10VerticalWide = New ListBox With {.Name = "ListBoxPES10VerticalWide", .Visible = False}
        Me.ListBoxPES10Player = New ListBox With {.Name = "ListBoxPES10Player", .Visible = False}
        Me.ListBoxPES11Close = New ListBox With {.Name = "ListBoxPES11Close", .Visible = False}
        Me.ListBoxPES11Close.Items.AddRange(New Object() {"186", "208", "197"})
        Me.ListBoxPES11Medium = New ListBox With {.Name = "ListBoxPES11Medium", .Visible = False}
        Me.ListBoxPES11Medium.Items.AddRange(New Object() {"230", "4", "197"})
        Me.ListBoxPES11Long = New ListBox With {.Name = "ListBoxPES11Long", .Visible = False}
        Me.ListBoxPES11Long.Items.AddRange(New Object() {"4", "46", "197"})
        Me.ListBoxPES11Wide = New ListBox With {.Name = "ListBoxPES11Wide", .Visible = False}
        Me.ListBoxPES11Wide.Items.AddRange(New Object() {"100", "95", "197"})
        Me.ListBoxPES11Broad1 = New ListBox With {.Name = "ListBoxPES11Broad1", .Visible = False}
        Me.ListBoxPES11Broad1.Items.AddRange(New Object() {"11", "116", "197"})
        Me.ListBoxPES11Broad2 = New ListBox With {.Name = "ListBoxPES11Broad2", .Visible = False}
        Me.ListBoxPES11Broad2.Items.AddRange(New Object() {"95"})
        Me.ListBoxPES11VerticalWide = New ListBox With {.Name = "ListBoxPES11VerticalWide", .Visible = False}
        Me.ListBoxPES11VerticalWide.Items.AddRange(New Object() {"153", "128", "198"})
        Me.ListBoxPES11Player = New ListBox With {.Name = "ListBoxPES11Player", .Visible = False}
        Me.ListBoxPES11Player.Items.AddRange(New Object() {"193", "21", "198"})

        ' The form.
        Me.ClientSize = New Size(780, 520)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "CameraSettings"
        Me.Text = "Camera Settings"
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Controls.AddRange(New Control() {Me.TabControl1, Me.GroupBoxCameraTye, Me.GroupBox2, Me.TextBoxPfad, Me.lblLoadGame, Me.lblVersion, Me.StatusStrip1, Me.MenuStrip1})
        Me.Controls.AddRange(New Control() {Me.CheckBoxEXE100org, Me.CheckBoxEXE110org, Me.CheckBoxEXE120org, Me.CheckBoxEXE130org, Me.CheckBoxEXE160org, Me.CheckBoxEXE100cracked, Me.CheckBoxEXE110cracked, Me.CheckBoxEXE120cracked, Me.CheckBoxEXE130cracked, Me.CheckBoxEXE160cracked})
        Me.Controls.AddRange(New Control() {Me.ListBoxPES12OriginalCameras, Me.ListBoxPES10Close, Me.ListBoxPES10Medium, Me.ListBoxPES10Long, Me.ListBoxPES10Wide, Me.ListBoxPES10Broad1, Me.ListBoxPES10Broad2, Me.ListBoxPES10VerticalWide, Me.ListBoxPES10Player})
        Me.Controls.AddRange(New Control() {Me.ListBoxPES11Close, Me.ListBoxPES11Medium, Me.ListBoxPES11Long, Me.ListBoxPES11Wide, Me.ListBoxPES11Broad1, Me.ListBoxPES11Broad2, Me.ListBoxPES11VerticalWide, Me.ListBoxPES11Player})
    End Sub

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenEXEOriginalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripOpen101Original As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenEXECrackedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripOpen101Cracked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveEXEOriginalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveEXECrackedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadmeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PesonlinedeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PescornernetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModdingwaycomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxLongFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLongNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLongHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMidRangeFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMidRangeNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMidRangeHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLiveBroadFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLiveBroadNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLiveBroadHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVertWideFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVertWideNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVertWideHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPitchFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPitchNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPitchHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalBlimpFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalBlimpNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalBlimpHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalWideFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalwideNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalWideHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPfad As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxEXE110org As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEXE110cracked As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxCameraTye As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxCamera As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDownFarSide As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownNearSide As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelHight As System.Windows.Forms.Label
    Friend WithEvents LabelNear As System.Windows.Forms.Label
    Friend WithEvents LabelFar As System.Windows.Forms.Label
    Friend WithEvents LabelCameraAngel As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCameraAngel As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxSetAngel As System.Windows.Forms.CheckBox
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblVersion As System.Windows.Forms.Label
End Class
End Namespace
