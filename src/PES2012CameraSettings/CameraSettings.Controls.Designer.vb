Namespace PES2012CameraSettings
Partial Class CameraSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBoximportPES11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoximportPES10 As System.Windows.Forms.CheckBox
    Friend WithEvents RestorePES2012CameraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonAccept As System.Windows.Forms.Button
    Friend WithEvents TextBoxModulatorPitch As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxModulatorBlimp As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxModulatorWide As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAnglePitch As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAngleBlimp As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAngleWide As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDownCameraModulator As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxPES10Wide As System.Windows.Forms.ListBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BackupPES2012exeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxBlur As GroupBox
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents CheckBoxBlurEffect As CheckBox
    Friend WithEvents GroupBoxReplay As GroupBox
    Friend WithEvents CheckBoxReplayOffside As CheckBox
    Friend WithEvents CheckBoxReplayFoul As CheckBox
    Friend WithEvents CheckBoxReplayShot As CheckBox
    Friend WithEvents CheckBoxReplayGoal As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxReplayShot As TextBox
    Friend WithEvents TextBoxReplayGoal As TextBox
    Friend WithEvents TextBoxReplayFoul As TextBox
    Friend WithEvents TextBoxReplayOffside As TextBox
    Friend WithEvents TextBoxBlurEffect As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents ListBoxCameras As ListBox
    Friend WithEvents Button2 As Button
    Friend WithEvents ListBoxPES10Close As ListBox
    Friend WithEvents ListBoxPES10Medium As ListBox
    Friend WithEvents ListBoxPES10Long As ListBox
    Friend WithEvents ListBoxPES10Broad1 As ListBox
    Friend WithEvents ListBoxPES10Broad2 As ListBox
    Friend WithEvents ListBoxPES10VerticalWide As ListBox
    Friend WithEvents ListBoxPES10Player As ListBox
    Friend WithEvents ListBoxPES11Player As ListBox
    Friend WithEvents ListBoxPES11VerticalWide As ListBox
    Friend WithEvents ListBoxPES11Broad2 As ListBox
    Friend WithEvents ListBoxPES11Broad1 As ListBox
    Friend WithEvents ListBoxPES11Long As ListBox
    Friend WithEvents ListBoxPES11Medium As ListBox
    Friend WithEvents ListBoxPES11Close As ListBox
    Friend WithEvents ListBoxPES11Wide As ListBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ListBoxPES12OriginalCameras As ListBox
    Friend WithEvents lblLoadGame As Label
    Friend WithEvents TextBoxAngleLiveBroad As TextBox
    Friend WithEvents TextBoxAnglePlayer As TextBox
End Class
End Namespace
