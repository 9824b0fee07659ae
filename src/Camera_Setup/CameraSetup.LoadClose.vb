' Saves list box contents to text files one item per line and loads them back, exits the
' application from the Close menu, and sets the form's starting state when it loads. SaveListBox
' and ReadListBox are a matched pair: what one writes the other reads back, with each line
' becoming one item. On load, the camera value inputs, the Accept button, the camera type box, the
' penalty and cinematic groups and several menu items are disabled or hidden, so the form first
' appears with editing locked.
Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach event handlers to these controls, and
    ''' Friend makes them reachable from elsewhere in the assembly.
    ''' </summary>
    Friend WithEvents GroupBoxPenalty As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabelPenalty As System.Windows.Forms.LinkLabel
    Friend WithEvents RadioButtonPenaltyModdingway As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPenaltyManually As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPenaltyManualyHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPenaltyManualyNear As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxPenaltyManuallyFar As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPenaltyManuallyNear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPenaltyManuallyHeight As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxAngel2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxAngel1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBoxAngel1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCameraAngel As System.Windows.Forms.Label
    Friend WithEvents ListBoxMWCinematic As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestoreOriginalKickOffCinematicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxKickOffCinematics As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonIntroModdingway As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabelMWCinematics As System.Windows.Forms.LinkLabel
    Friend WithEvents ListBoxOriginalCinematic As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxDisableKickOffCine As System.Windows.Forms.ListBox
    Friend WithEvents RadioButtonDisableCinematics As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownCameraAngel As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxSetAngel As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEXECrack As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEXEDVD As System.Windows.Forms.CheckBox
    Friend WithEvents OpenEXEToolStripMenuItemDVD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveEXEToolStripMenuItemDVD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxEXE10Load As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEXE11Load As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxPES2010 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoximportPES10 As System.Windows.Forms.CheckBox
    Friend WithEvents PescornernetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBoxPES2010Camera As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxPES2011Camera As System.Windows.Forms.ListBox
    Friend WithEvents CheckBoxEXEnon11Load As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEXEnon10Load As System.Windows.Forms.CheckBox
    Friend WithEvents RestorePES2011CameraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Writes each item's text on its own line, replacing any existing file at sFile, so
    ''' ReadListBox can load the list back unchanged.
    ''' </summary>
    Private Sub SaveListBox(ByVal listBox1 As ListBox, ByVal sFile As String)
        ' The StreamWriter constructor that takes only a path overwrites any existing file rather
        ' than appending, and writes UTF-8.
        Dim sw1 As New System.IO.StreamWriter(sFile)

        Dim i As Short
        For i = 0 To listBox1.Items.Count - 1
            ' Each item is written using its text form. An item whose text contains a line break
            ' comes back from ReadListBox as two separate items.
            sw1.WriteLine(listBox1.Items(i))
        Next i
        sw1.Close()

    End Sub

    ''' <summary>
    ''' Loads sFile into listBox1, one item per line, replacing whatever the list held before. For
    ''' example, a file written by SaveListBox from items "x" and "y" contains "x", newline, "y",
    ''' newline, and reads back as exactly those two items, because the final newline does not
    ''' produce an extra empty line.
    ''' </summary>
    Public Sub ReadListBox(ByVal listBox1 As ListBox, ByVal sFile As String)
        Dim sr1 As System.IO.StreamReader
        Dim sLine As String

        ' The list is cleared before the existence check, so a missing file leaves the list empty
        ' rather than unchanged.
        listBox1.Items.Clear()

        Dim fInfo1 As New System.IO.FileInfo(sFile)

        If fInfo1.Exists Then
            sr1 = New System.IO.StreamReader(sFile)

            Do

                sLine = sr1.ReadLine
                ' ReadLine returns Nothing only at the end of the stream. A blank line in the file
                ' comes back as an empty string and is added as an empty item.
                If IsNothing(sLine) Then Exit Do

                listBox1.Items.Add(sLine)

            Loop

            sr1.Close()


        End If


    End Sub


    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click


        ' Application.Exit closes every open form and ends the message loop, so it stops the whole
        ' program, not just this window.
        Application.Exit()

    End Sub


    Private Sub CameraSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The default camera type text is set even though the combo box is disabled just below, so
        ' the box shows this value while locked.
        ComboBoxCameraType.Text = "Normal Close"
        NumericUpDownHeight.Enabled = False
        NumericUpDownNearSide.Enabled = False
        NumericUpDownFarSide.Enabled = False
        NumericUpDownCameraAngel.Enabled = False
        ButtonAccept.Enabled = False
        ComboBoxCameraType.Enabled = False
        GroupBoxKickOffCinematics.Enabled = False
        ' These menu items are both disabled and hidden, so making them usable needs both Enabled
        ' and Visible set back to True.
        SaveEXEToolStripMenuItemcracked.Enabled = False
        OpenEXEToolStripMenuItemcracked.Enabled = False
        SaveEXEToolStripMenuItemcracked.Visible = False
        OpenEXEToolStripMenuItemcracked.Visible = False
        SaveEXEToolStripMenuItemDVD.Enabled = False
        OpenEXEToolStripMenuItemDVD.Enabled = False
        SaveEXEToolStripMenuItemDVD.Visible = False
        OpenEXEToolStripMenuItemDVD.Visible = False
        GroupBoxPenalty.Enabled = False
        CheckBoxSetAngel.Enabled = False
        RadioButtonINI.Enabled = False
        RadioButtonManuell.Enabled = False
        GroupBoxPES2010.Enabled = False
        RestoreOriginalKickOffCinematicsToolStripMenuItem.Enabled = False


        ' The three distance inputs are tinted yellow at startup regardless of their disabled
        ' state.
        NumericUpDownFarSide.BackColor = Color.Yellow
        NumericUpDownHeight.BackColor = Color.Yellow
        NumericUpDownNearSide.BackColor = Color.Yellow


    End Sub

End Class
End Namespace
