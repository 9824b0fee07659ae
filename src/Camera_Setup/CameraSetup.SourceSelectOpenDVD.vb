' Event handlers of the camera setup form that load camera values either from an INI file in the
' data folder or by reading single bytes at fixed offsets in a user-chosen executable, and that
' write a list of cinematic bytes back into that executable. Changing one of the two executable
' checkboxes decides which pair of Open/Save menu items is shown and unlocks the INI and manual
' radio buttons; the manual button enables the Open items, whose DVD handler fills the text boxes
' and sets CheckBoxLoadEXE. Both loading paths fill the same text boxes and then enable the
' editing group boxes and save items. The cinematic restore handler writes only after
' CheckBoxLoadEXE is set and uses the path left in TextBoxPfad. Other handlers open preview
' dialogs, mirror the angle value, lock the penalty options and dump a list box to a text file.
Option Strict On
Option Explicit On
Option Infer On

Imports System.IO
Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

#Region "Load DLL"
    'Loadfrom Ini File
    Declare Function Lesen Lib "kernel32" Alias "GetPrivateProfileString" (ByVal Sektion As String, ByVal Key As String, ByVal StandartVal As String, ByVal Result As System.Text.StringBuilder, ByVal Size As Integer, ByVal Dateiname As String) As Integer
#End Region

    Private Sub RestoreOriginalSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreOriginalSettingsToolStripMenuItem.Click
        ' Shows the restore form modally, so this handler returns only after it closes.
        restore.ShowDialog()
    End Sub

#Region "RadioButton"
    Private Sub RadioButtonManuell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonManuell.CheckedChanged
        ' Reacts only to becoming checked. Both Open menu items are enabled, but which of them is
        ' visible was already decided by the CheckBoxEXECrack or CheckBoxEXEDVD handler.
        If RadioButtonManuell.Checked = True Then
            OpenEXEToolStripMenuItemcracked.Enabled = True
            OpenEXEToolStripMenuItemDVD.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills all camera text boxes from Camera.ini under the startup directory and then unlocks
    ''' editing, as an alternative to reading the executable. When the file is missing only a
    ''' message is shown and no control changes.
    ''' </summary>
    Private Sub RadioButtonINI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonINI.CheckedChanged

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "/data/Camera.ini") Then
            ' The path is relative to the startup folder and is joined to Application.StartupPath
            ' again on every read below.
            Dim ini = "/data/Camera.ini"
            ' One 4096-character buffer per value; its Capacity is passed as the Size argument,
            ' which caps how much GetPrivateProfileString copies, so a value can hold at most 4095
            ' characters plus the terminator.
            Dim Wert As New System.Text.StringBuilder(4096)
            Dim Wert2 As New System.Text.StringBuilder(4096)
            Dim Wert3 As New System.Text.StringBuilder(4096)
            Dim Wert4 As New System.Text.StringBuilder(4096)
            Dim Wert5 As New System.Text.StringBuilder(4096)
            Dim Wert6 As New System.Text.StringBuilder(4096)
            Dim Wert7 As New System.Text.StringBuilder(4096)
            Dim Wert8 As New System.Text.StringBuilder(4096)
            Dim Wert9 As New System.Text.StringBuilder(4096)
            Dim Wert10 As New System.Text.StringBuilder(4096)
            Dim Wert11 As New System.Text.StringBuilder(4096)
            Dim Wert12 As New System.Text.StringBuilder(4096)
            Dim Wert13 As New System.Text.StringBuilder(4096)
            Dim Wert14 As New System.Text.StringBuilder(4096)
            Dim Wert15 As New System.Text.StringBuilder(4096)
            Dim Wert16 As New System.Text.StringBuilder(4096)
            Dim Wert17 As New System.Text.StringBuilder(4096)
            Dim Wert18 As New System.Text.StringBuilder(4096)
            Dim Wert19 As New System.Text.StringBuilder(4096)
            Dim Wert20 As New System.Text.StringBuilder(4096)
            Dim Wert21 As New System.Text.StringBuilder(4096)
            Dim Wert22 As New System.Text.StringBuilder(4096)

            ' Each section uses key 1 for height, 2 for near and 3 for far, matching the three
            ' byte offsets per view read from the executable. A missing key or section yields the
            ' default passed as the third argument rather than an error.
            Lesen("NormalClose", "1", "", Wert, Wert.Capacity, Application.StartupPath & ini)
            Lesen("NormalClose", "2", "", Wert2, Wert2.Capacity, Application.StartupPath & ini)
            Lesen("NormalClose", "3", "", Wert3, Wert3.Capacity, Application.StartupPath & ini)
            TextBoxNormalCloseHeight.Text = Wert.ToString
            TextBoxNormalCloseNear.Text = Wert2.ToString
            TextBoxNormalCloseFar.Text = Wert3.ToString

            Lesen("NormalMedium", "1", "", Wert4, Wert4.Capacity, Application.StartupPath & ini)
            Lesen("NormalMedium", "2", "", Wert5, Wert5.Capacity, Application.StartupPath & ini)
            Lesen("NormalMedium", "3", "", Wert6, Wert6.Capacity, Application.StartupPath & ini)
            TextBoxNormalMediumHeight.Text = Wert4.ToString
            TextBoxNormalMediumNear.Text = Wert5.ToString
            TextBoxNormalMediumFar.Text = Wert6.ToString

            Lesen("NormalLong", "1", "", Wert7, Wert7.Capacity, Application.StartupPath & ini)
            Lesen("NormalLong", "2", "", Wert8, Wert8.Capacity, Application.StartupPath & ini)
            Lesen("NormalLong", "3", "", Wert9, Wert9.Capacity, Application.StartupPath & ini)
            TextBoxNormalLongHeight.Text = Wert7.ToString
            TextBoxNormalLongNear.Text = Wert8.ToString
            TextBoxNormalLongFar.Text = Wert9.ToString

            Lesen("Wide", "1", "", Wert10, Wert10.Capacity, Application.StartupPath & ini)
            Lesen("Wide", "2", "", Wert11, Wert11.Capacity, Application.StartupPath & ini)
            Lesen("Wide", "3", "", Wert12, Wert12.Capacity, Application.StartupPath & ini)
            TextBoxWideHeight.Text = Wert10.ToString
            TextBoxWideNear.Text = Wert11.ToString
            TextBoxWideFar.Text = Wert12.ToString

            Lesen("Broadcasting1", "1", "", Wert13, Wert13.Capacity, Application.StartupPath & ini)
            Lesen("Broadcasting1", "2", "", Wert14, Wert14.Capacity, Application.StartupPath & ini)
            Lesen("Broadcasting1", "3", "", Wert15, Wert15.Capacity, Application.StartupPath & ini)
            TextBoxTV1Height.Text = Wert13.ToString
            TextBoxTV1Near.Text = Wert14.ToString
            TextBoxTV1Far.Text = Wert15.ToString

            ' Broadcasting2 has only a height under key 1, the same single value the executable
            ' loaders read for TV2.
            Lesen("Broadcasting2", "1", "", Wert16, Wert16.Capacity, Application.StartupPath & ini)
            TextBoxTV2Height.Text = Wert16.ToString

            Lesen("VerticalWide", "1", "", Wert17, Wert17.Capacity, Application.StartupPath & ini)
            Lesen("VerticalWide", "2", "", Wert18, Wert18.Capacity, Application.StartupPath & ini)
            Lesen("VerticalWide", "3", "", Wert19, Wert19.Capacity, Application.StartupPath & ini)
            TextBoxVWideHeight.Text = Wert17.ToString
            TextBoxVWideNear.Text = Wert18.ToString
            TextBoxVWideFar.Text = Wert19.ToString

            Lesen("Player", "1", "", Wert20, Wert20.Capacity, Application.StartupPath & ini)
            Lesen("Player", "2", "", Wert21, Wert21.Capacity, Application.StartupPath & ini)
            Lesen("Player", "3", "", Wert22, Wert22.Capacity, Application.StartupPath & ini)
            TextBoxPlayerHeight.Text = Wert20.ToString
            TextBoxPlayerNear.Text = Wert21.ToString
            TextBoxPlayerFar.Text = Wert22.ToString

            ' Selection is locked and camera type, both Save items, penalty, kick-off cinematics
            ' and angle are enabled. CheckBoxLoadEXE is not set here, so restoring cinematics
            ' still needs an executable opened through the DVD Open item.
            GroupBoxSelect.Enabled = False
            ComboBoxCameraType.Enabled = True
            SaveEXEToolStripMenuItemcracked.Enabled = True
            SaveEXEToolStripMenuItemDVD.Enabled = True
            GroupBoxPenalty.Enabled = True
            GroupBoxKickOffCinematics.Enabled = True
            NumericUpDownCameraAngel.Enabled = True

        Else
            MessageBox.Show("INI File in the data folder does not exist...", "Done...", MessageBoxButtons.OK)
        End If

    End Sub
    Private Sub LinkLabelPenalty_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelPenalty.LinkClicked

        ' Opens the penalty preview form modally.
        penaltypreview.ShowDialog()

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens a web address with the system's default handler through Process.Start.
        Process.Start("http://www.moddingway.com")
    End Sub

    Private Sub RadioButtonPenaltyModdingway_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPenaltyModdingway.CheckedChanged

        ' Choosing this option disables the manual option and both manual number boxes. Together
        ' with the handler below, picking either penalty option disables the other radio button,
        ' and nothing in this file enables it again.
        If RadioButtonPenaltyModdingway.Checked = True Then

            RadioButtonPenaltyManually.Enabled = False
            NumericUpDownPenaltyManualyNear.Enabled = False
            NumericUpDownPenaltyManualyHeight.Enabled = False

        End If

    End Sub

    Private Sub RadioButtonPenaltyManually_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPenaltyManually.CheckedChanged
        If RadioButtonPenaltyManually.Checked = True Then

            RadioButtonPenaltyModdingway.Enabled = False
            ' The Far byte (offset 18993629) goes into the Near number box and the Near byte
            ' (18993633) into the Height box, so the values read at load time become the starting
            ' values for manual editing.
            NumericUpDownPenaltyManualyNear.Text = TextBoxPenaltyManuallyFar.Text
            NumericUpDownPenaltyManualyHeight.Text = TextBoxPenaltyManuallyNear.Text

        End If
    End Sub


#End Region


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Writes every item of ListBoxDisableKickOffCine, one per line, to Datei.txt in the
        ' current working directory; append is False, so earlier content is replaced, and an empty
        ' list leaves an empty file.
        Using sw As New StreamWriter("Datei.txt", False)
            For i As Integer = 0 To ListBoxDisableKickOffCine.Items.Count - 1
                sw.WriteLine(ListBoxDisableKickOffCine.Items.Item(i).ToString)
            Next

            sw.Close()
        End Using

    End Sub

    Private Sub LinkLabelMWCinematics_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelMWCinematics.LinkClicked

        cinematicpreview.ShowDialog()

    End Sub


    ''' <summary>
    ''' Writes the values in ListBoxOriginalCinematic into the file at TextBoxPfad, item i to offset
    ''' 19025576 + i. For example, with three items the bytes land at 19025576, 19025577 and
    ''' 19025578.
    ''' </summary>
    Private Sub RestoreOriginalKickOffCinematicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreOriginalKickOffCinematicsToolStripMenuItem.Click

        ' CheckBoxLoadEXE is set only after an EXE has been opened through
        ' OpenEXEToolStripMenuItemDVD, so TextBoxPfad holds that file's path here.
        If CheckBoxLoadEXE.Checked = True Then
            ' File.Open with FileMode.Open throws if the file at TextBoxPfad no longer exists. The
            ' writer changes bytes in place at the set positions and does not truncate the file.
            Dim bw As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxOriginalCinematic.Items.Count - 1
                    ' Selecting item i makes ListBoxOriginalCinematic.Text return that item's text
                    ' in single-selection mode, which is how the loop reads each value; the last
                    ' item stays selected afterwards.
                    ListBoxOriginalCinematic.SetSelected(i, True)
                    bw.BaseStream.Position = 19025576 + i * 1
                    ' CByte accepts only text that converts to a whole number from 0 through 255;
                    ' anything else throws, and Finally still closes the file with the bytes for
                    ' earlier items already written.
                    Dim b As Byte = CByte(ListBoxOriginalCinematic.Text)
                    bw.Write(b)
                Next

            Finally
                bw.Close()
            End Try
            MessageBox.Show("KickOff Cinematics restored..." & vbLf & "Do not forget to save your EXE to apply the change !", "Done...", MessageBoxButtons.OK)
        Else
            MessageBox.Show("please load the pes2011.exe", "Done...", MessageBoxButtons.OK)
        End If

    End Sub
    Private Sub TextBoxAngel1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxAngel1.TextChanged
        ' Every executable load sets TextBoxAngel1 from the byte at 10656073, and this copies that
        ' text into NumericUpDownCameraAngel so the number box shows the loaded angle.
        NumericUpDownCameraAngel.Text = TextBoxAngel1.Text
    End Sub


#Region "CheckBox and MenuStrip"
    Private Sub CheckBoxEXECrack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEXECrack.CheckedChanged
        ' Runs on any change of the checkbox, checked or unchecked. The selectEXEnonDVD form is
        ' shown modally first, and the menu and radio-button changes happen only after it closes.
        selectEXEnonDVD.ShowDialog()
        OpenEXEToolStripMenuItemcracked.Visible = True
        SaveEXEToolStripMenuItemcracked.Visible = True
        ' Disabling CheckBoxEXEDVD keeps only one menu pair in use: the cracked Open/Save items are
        ' shown and the DVD items are hidden.
        CheckBoxEXEDVD.Enabled = False

        OpenEXEToolStripMenuItemDVD.Visible = False
        SaveEXEToolStripMenuItemDVD.Visible = False

        RadioButtonINI.Enabled = True
        RadioButtonManuell.Enabled = True

    End Sub


    Private Sub CheckBoxEXEDVD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEXEDVD.CheckedChanged

        ' This mirrors the CheckBoxEXECrack handler. The DVD Open/Save items are shown, the
        ' cracked ones are hidden, and CheckBoxEXECrack is locked.
        selectEXE.ShowDialog()
        OpenEXEToolStripMenuItemDVD.Visible = True
        SaveEXEToolStripMenuItemDVD.Visible = True
        CheckBoxEXECrack.Enabled = False

        OpenEXEToolStripMenuItemcracked.Visible = False
        SaveEXEToolStripMenuItemcracked.Visible = False

        ' The INI and manual radio buttons become available only after one of the two executable
        ' checkboxes has changed.
        RadioButtonINI.Enabled = True
        RadioButtonManuell.Enabled = True
    End Sub

    ''' <summary>
    ''' Lets the user pick the executable, keeps its path in TextBoxPfad and, depending on
    ''' CheckBoxEXE10Load and CheckBoxEXE11Load, reads the camera bytes from one of two offset
    ''' tables. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub OpenEXEToolStripMenuItemDVD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenEXEToolStripMenuItemDVD.Click

        Dim OpenDialog As New OpenFileDialog
        OpenDialog.Filter = "Bin-File (pes2011.exe)|*.exe"
        OpenDialog.FileName = "pes2011.exe"
        OpenDialog.Title = "Datei Öffnen"

        If OpenDialog.ShowDialog = DialogResult.OK Then

            TextBoxPfad.Text = OpenDialog.FileName
            ' Each value is one unsigned byte shown as decimal text (0 to 255) through CStr. Each
            ' view has a height offset with near 8 bytes and far 13 bytes later, for example
            ' 16437794, 16437802 and 16437807 for Close.
            If CheckBoxEXEDVD.Checked = True And CheckBoxEXE10Load.Checked = True Then

                ' OpenFile returns a new stream on the chosen file, which the reader closes in
                ' Finally. If the file is shorter than an offset, ReadByte throws and the enabling
                ' steps after both branches are skipped.
                Dim READ20 As New BinaryReader(OpenDialog.OpenFile, System.Text.Encoding.Default)
                Try

                    READ20.BaseStream.Position = (16437794) '   Near Close Height
                    TextBoxNormalCloseHeight.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437802) '   Near Close Near
                    TextBoxNormalCloseNear.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437807) '   Near Close Far
                    TextBoxNormalCloseFar.Text = CStr(READ20.ReadByte)

                    ' Close, Medium, Long and Wide are 36 bytes apart (16437794, 16437830,
                    ' 16437866, 16437902); TV1 is 72 past Wide, TV2 32 past TV1, and Player 36
                    ' past Vertical.
                    READ20.BaseStream.Position = (16437830) '   Near Medium Height
                    TextBoxNormalMediumHeight.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437838) '   Near Medium Near
                    TextBoxNormalMediumNear.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437843) '   Near Medium Far
                    TextBoxNormalMediumFar.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437866) '   Near Long Height
                    TextBoxNormalLongHeight.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437874) '   Near Long Near
                    TextBoxNormalLongNear.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437879) '   Near Long Far
                    TextBoxNormalLongFar.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437902) '   Near Wide Height
                    TextBoxWideHeight.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437910) '   Near Wide Near
                    TextBoxWideNear.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437915) '   Near Wide Far
                    TextBoxWideFar.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437974) '   Near TV1 Height
                    TextBoxTV1Height.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437982) '   Near TV1 Near
                    TextBoxTV1Near.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16437987) '   Near TV1 Far
                    TextBoxTV1Far.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16438006) '   Near TV2 Height
                    TextBoxTV2Height.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16438226) '   Near Vertical Height
                    TextBoxVWideHeight.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16438234) '   Near Vertical Near
                    TextBoxVWideNear.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16438239) '   Near Vertical Far
                    TextBoxVWideFar.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16438262) '   Near Player Height
                    TextBoxPlayerHeight.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16438270) '   Near Player Near
                    TextBoxPlayerNear.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (16438275) '   Near Player Far
                    TextBoxPlayerFar.Text = CStr(READ20.ReadByte)


                    ' The byte at 18993629 goes to TextBoxPenaltyManuallyFar and the byte at 18993633
                    ' goes to TextBoxPenaltyManuallyNear. The manual-penalty handler relies on this
                    ' mapping.
                    READ20.BaseStream.Position = (18993629)
                    TextBoxPenaltyManuallyFar.Text = CStr(READ20.ReadByte)

                    READ20.BaseStream.Position = (18993633)
                    TextBoxPenaltyManuallyNear.Text = CStr(READ20.ReadByte)

                    ' The angle byte and the two penalty bytes use the same offsets in both
                    ' branches; only the camera offsets differ.
                    READ20.BaseStream.Position = (10656073)
                    TextBoxAngel1.Text = CStr(READ20.ReadByte)
                Finally
                    READ20.Close()
                End Try

            End If

            ' Not an Else: if both load checkboxes are ticked, this second table is read after the
            ' first and its values replace the earlier ones in the same text boxes.
            If CheckBoxEXEDVD.Checked = True And CheckBoxEXE11Load.Checked = True Then

                Dim READ25 As New BinaryReader(OpenDialog.OpenFile, System.Text.Encoding.Default)
                Try

                    ' Each camera offset here is 2464 higher than its counterpart in the first
                    ' table, for example 16440258 - 16437794 = 2464 for Close height and 16440266
                    ' - 16437802 = 2464 for Close near.
                    READ25.BaseStream.Position = (16440258) '   Near Close Height
                    TextBoxNormalCloseHeight.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440266) '   Near Close Near
                    TextBoxNormalCloseNear.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440271) '   Near Close Far
                    TextBoxNormalCloseFar.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440294) '   Near Medium Height
                    TextBoxNormalMediumHeight.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440302) '   Near Medium Near
                    TextBoxNormalMediumNear.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440307) '   Near Medium Far
                    TextBoxNormalMediumFar.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440330) '   Near Long Height
                    TextBoxNormalLongHeight.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440338) '   Near Long Near
                    TextBoxNormalLongNear.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440343) '   Near Long Far
                    TextBoxNormalLongFar.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440366) '   Near Wide Height
                    TextBoxWideHeight.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440374) '   Near Wide Near
                    TextBoxWideNear.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440379) '   Near Wide Far
                    TextBoxWideFar.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440438) '   Near TV1 Height
                    TextBoxTV1Height.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440446) '   Near TV1 Near
                    TextBoxTV1Near.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440451) '   Near TV1 Far
                    TextBoxTV1Far.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440470) '   Near TV2 Height
                    TextBoxTV2Height.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440690) '   Near Vertical Height
                    TextBoxVWideHeight.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440698) '   Near Vertical Near
                    TextBoxVWideNear.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440703) '   Near Vertical Far
                    TextBoxVWideFar.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440726) '   Near Player Height
                    TextBoxPlayerHeight.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440734) '   Near Player Near
                    TextBoxPlayerNear.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (16440739) '   Near Player Far
                    TextBoxPlayerFar.Text = CStr(READ25.ReadByte)


                    READ25.BaseStream.Position = (18993629)
                    TextBoxPenaltyManuallyFar.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (18993633)
                    TextBoxPenaltyManuallyNear.Text = CStr(READ25.ReadByte)

                    READ25.BaseStream.Position = (10656073)
                    TextBoxAngel1.Text = CStr(READ25.ReadByte)
                Finally
                    READ25.Close()
                End Try

            End If

            ' Reached whenever a file was chosen, even when neither load checkbox is ticked and no
            ' bytes were read.
            NumericUpDownHeight.Enabled = True
            NumericUpDownNearSide.Enabled = True
            NumericUpDownFarSide.Enabled = True
            NumericUpDownCameraAngel.Enabled = True
            ButtonAccept.Enabled = True
            ComboBoxCameraType.Enabled = True
            SaveEXEToolStripMenuItemDVD.Enabled = True
            ' This flag is what the kick-off cinematics restore handler checks before writing to
            ' TextBoxPfad, and in this file only this handler sets it.
            CheckBoxLoadEXE.Checked = True

            ' Disables GroupBoxSelect as the INI path does, and enables the penalty, cinematics,
            ' angle checkbox and GroupBoxPES2010 controls.
            GroupBoxSelect.Enabled = False
            GroupBoxPenalty.Enabled = True
            GroupBoxKickOffCinematics.Enabled = True
            CheckBoxSetAngel.Enabled = True
            GroupBoxPES2010.Enabled = True

        End If

    End Sub
#End Region

End Class
End Namespace
