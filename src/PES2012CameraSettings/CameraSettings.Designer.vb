Namespace PES2012CameraSettings
Partial Class CameraSettings
    Inherits System.Windows.Forms.Form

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
