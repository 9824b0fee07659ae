' Declares the controls of a Windows Forms window as fields of the partial CameraSetup form class,
' which inherits Form. Every field is Friend and WithEvents, so any method of the class can attach
' to their events with a Handles clause. The controls fall into a menu strip with file, tools and
' help entries; a status strip; a camera-type combo box with three numeric spinners and their
' labels; and groups of text boxes. Most of the text boxes come in Height, Near and Far triples,
' one triple per named preset. Each field stays Nothing until an instance is assigned to it.
Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new item instance moves any Handles-bound
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenEXEToolStripMenuItemcracked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveEXEToolStripMenuItemcracked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A NumericUpDown holds a Decimal Value that is clamped between its Minimum and Maximum, so
    ''' the three spinners never report a number outside that range.
    ''' </summary>
    Friend WithEvents ComboBoxCameraType As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDownHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownNearSide As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownFarSide As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelHight As System.Windows.Forms.Label
    Friend WithEvents LabelNear As System.Windows.Forms.Label
    Friend WithEvents LabelFar As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCameraTye As System.Windows.Forms.GroupBox
    Friend WithEvents ReadMeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PesonlinedeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModdingwaycomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' TextBox.Text is always a String, so any numeric use of these boxes needs an explicit
    ''' conversion, and a failed parse has to be handled wherever it is read.
    ''' </summary>
    Friend WithEvents TextBoxPfad As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The preset boxes run in triples of Height, Near and Far, one triple each for NormalClose,
    ''' NormalMedium, NormalLong, Wide, TV1, TV2, VWide and Player.
    ''' </summary>
    Friend WithEvents TextBoxNormalCloseHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalCloseNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalCloseFar As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAccept As System.Windows.Forms.Button
    Friend WithEvents TextBoxNormalMediumFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalMediumNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalMediumHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalLongFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalLongNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNormalLongHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWideFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWideNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWideHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV1Far As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV1Near As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV1Height As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV2Far As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV2Near As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTV2Height As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVWideFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVWideNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVWideHeight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayerFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayerNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPlayerHeight As System.Windows.Forms.TextBox
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreOriginalSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxLoadEXE As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxDummy As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxSelect As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons that share one parent container uncheck each other automatically, so only one
    ''' of these two can be checked at a time.
    ''' </summary>
    Friend WithEvents RadioButtonINI As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonManuell As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These are five separate text boxes, numbered 1 to 5, with no triple structure like the
    ''' preset boxes.
    ''' </summary>
    Friend WithEvents TextBoxPenaltyMW1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPenaltyMW2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPenaltyMW3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPenaltyMW4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPenaltyMW5 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox


End Class
End Namespace
