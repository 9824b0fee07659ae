' Patches a game executable in place with camera, penalty camera, angle and cinematic bytes read
' from the form's controls when the save menu item is clicked. Three branches can run, chosen by
' the manual or INI radio buttons and the two version checkboxes. The two manual branches write to
' the path already in TextBoxPfad, while the INI branch first asks for a file and stores its name
' there. Every branch follows the same sequence: camera groups, one optional extra byte picked by
' the camera-type combo box, the penalty blocks, the angle lists and then a cinematic list. Each
' branch opens the file, sets an absolute position before every single write, and closes the file
' in a Finally block, and one completion message follows all branches.
Imports System.Threading.Thread
Imports System.IO
Imports System.Security.Permissions

Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every camera, penalty, angle and cinematic value from the form into the executable at
    ''' fixed byte offsets. The manual branches and the file-dialog branch choose their camera
    ''' offsets by the version checkbox. Every value
    ''' is converted just before it is written, so a failing text box stops the handler, and any
    ''' bytes written before it stay in the file.
    ''' </summary>
    Private Sub SaveEXEToolStripMenuItemDVD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveEXEToolStripMenuItemDVD.Click
        ' The condition uses And, so both checkboxes are read. If both version boxes are checked,
        ' this branch and the next one both run, each opening the file on its own. The penalty,
        ' angle and cinematic bytes are then written twice to the same offsets.
        If RadioButtonManuell.Checked And CheckBoxEXE10Load.Checked Then ' EXE Manuell speichern
            ' File.Open with FileMode.Open throws if the path does not name an existing file. That
            ' happens before the Try, so no writer exists to close. The stream is opened for
            ' reading and writing with no sharing until Close.
            Dim Writer As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open)) ' pes2011.exe in Writer laden
            Try

                ' Every camera group has the same layout: height at the group's first offset, near
                ' 8 bytes later and far 13 bytes later, e.g. 16437794, 16437802 and 16437807 here.
                ' The first four groups start 36 bytes apart: 16437794, 16437830, 16437866 and
                ' 16437902.
                Writer.BaseStream.Position = 16437794 ' Normalclose
                ' CByte accepts 0 to 255 and rounds fractional text, e.g. 12.6 becomes 13. A value
                ' such as 256 or -1 raises OverflowException, and empty or non-numeric text raises
                ' InvalidCastException, so the message box at the end is never reached.
                Dim NormalCloseHeight As Byte = CByte(TextBoxNormalCloseHeight.Text)
                ' Writing a Byte advances the position by one. The next step sets the position
                ' explicitly anyway, so the writes need not follow one another in the file.
                Writer.Write(NormalCloseHeight)

                Writer.BaseStream.Position = 16437802
                Dim NormalCloseNear As Byte = CByte(TextBoxNormalCloseNear.Text)
                Writer.Write(NormalCloseNear)

                Writer.BaseStream.Position = 16437807
                Dim NormalCloseFar As Byte = CByte(TextBoxNormalCloseFar.Text)
                Writer.Write(NormalCloseFar)

                Writer.BaseStream.Position = 16437830 ' Normalmedium
                Dim NormalMediumHeight As Byte = CByte(TextBoxNormalMediumHeight.Text)
                Writer.Write(NormalMediumHeight)

                Writer.BaseStream.Position = 16437838
                Dim NormalMediumNear As Byte = CByte(TextBoxNormalMediumNear.Text)
                Writer.Write(NormalMediumNear)

                Writer.BaseStream.Position = 16437843
                Dim NormalMediumFar As Byte = CByte(TextBoxNormalMediumFar.Text)
                Writer.Write(NormalMediumFar)

                ' The long group follows the same 0, 8 and 13 spacing: 16437866, 16437874 and
                ' 16437879.
                Writer.BaseStream.Position = 16437866 ' Normallong
                Dim NormalLongHeight As Byte = CByte(TextBoxNormalLongHeight.Text)
                Writer.Write(NormalLongHeight)

                Writer.BaseStream.Position = 16437874
                Dim NormalLongNear As Byte = CByte(TextBoxNormalLongNear.Text)
                Writer.Write(NormalLongNear)

                Writer.BaseStream.Position = 16437879
                Dim NormalLongFar As Byte = CByte(TextBoxNormalLongFar.Text)
                Writer.Write(NormalLongFar)

                Writer.BaseStream.Position = 16437902 ' Widecam
                Dim WideHeight As Byte = CByte(TextBoxWideHeight.Text)
                Writer.Write(WideHeight)

                Writer.BaseStream.Position = 16437910
                Dim WideNear As Byte = CByte(TextBoxWideNear.Text)
                Writer.Write(WideNear)

                Writer.BaseStream.Position = 16437915
                Dim WideFar As Byte = CByte(TextBoxWideFar.Text)
                Writer.Write(WideFar)

                ' TV1 starts 72 bytes after the wide group (16437902 + 72 = 16437974) and keeps
                ' the 0, 8 and 13 spacing for height, near and far.
                Writer.BaseStream.Position = 16437974 ' TV1
                Dim TV1High As Byte = CByte(TextBoxTV1Height.Text)
                Writer.Write(TV1High)

                Writer.BaseStream.Position = 16437982
                Dim TV1Near As Byte = CByte(TextBoxTV1Near.Text)
                Writer.Write(TV1Near)

                Writer.BaseStream.Position = 16437987
                Dim TV1Far As Byte = CByte(TextBoxTV1Far.Text)
                Writer.Write(TV1Far)

                ' TV2 gets only a height byte. Its neighbouring bytes keep whatever the file
                ' already holds.
                Writer.BaseStream.Position = 16438006 ' TV2
                Dim TV2High As Byte = CByte(TextBoxTV2Height.Text)
                Writer.Write(TV2High)

                ' Vertical Wide and Player keep the 0, 8 and 13 layout: 16438226, 16438234 and
                ' 16438239, then 16438262, 16438270 and 16438275.
                Writer.BaseStream.Position = 16438226 ' Vertical Wide
                Dim VWideHeight As Byte = CByte(TextBoxVWideHeight.Text)
                Writer.Write(VWideHeight)

                Writer.BaseStream.Position = 16438234
                Dim VWideNear As Byte = CByte(TextBoxVWideNear.Text)
                Writer.Write(VWideNear)

                Writer.BaseStream.Position = 16438239
                Dim VWideFar As Byte = CByte(TextBoxVWideFar.Text)
                Writer.Write(VWideFar)

                Writer.BaseStream.Position = 16438262 ' Player
                Dim PlayerHeight As Byte = CByte(TextBoxPlayerHeight.Text)
                Writer.Write(PlayerHeight)

                Writer.BaseStream.Position = 16438270
                Dim PlayerNear As Byte = CByte(TextBoxPlayerNear.Text)
                Writer.Write(PlayerNear)

                Writer.BaseStream.Position = 16438275
                Dim PlayerFar As Byte = CByte(TextBoxPlayerFar.Text)
                Writer.Write(PlayerFar)

                ' At most one of the three extra writes below happens, because each compares the
                ' combo box text to a different exact string. Any other text writes no extra byte
                ' and leaves TextBoxDummy unread. Each extra byte lands one past that camera's
                ' near byte, here 16438234 + 1 = 16438235.
                If ComboBoxCameraType.Text = "Vertical Wide" Then
                    Writer.BaseStream.Position = 16438235
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    Writer.Write(TextBoxDummy_Value)
                End If

                ' 16437803 is the byte right after Normal Close near at 16437802.
                If ComboBoxCameraType.Text = "Normal Close" Then
                    Writer.BaseStream.Position = 16437803
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    Writer.Write(TextBoxDummy_Value)
                End If

                ' 16438271 is the byte right after Player near at 16438270.
                If ComboBoxCameraType.Text = "Player" Then
                    Writer.BaseStream.Position = 16438271
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    Writer.Write(TextBoxDummy_Value)
                End If

                ' Penalty offsets do not depend on the version checkboxes. Both manual branches
                ' and the file-dialog branch write them to the same addresses.
                If RadioButtonPenaltyModdingway.Checked Then
                    Writer.BaseStream.Position = 18993568 ' Penalty
                    ' A Short is written as two bytes, low byte first, so 300 (hex 012C) puts 2C
                    ' at 18993568 and 01 at 18993569. CShort accepts -32768 to 32767 and raises
                    ' OverflowException outside that range.
                    Dim PenaltyMW1 As Short = CShort(TextBoxPenaltyMW1.Text)
                    Writer.Write(PenaltyMW1)

                    Writer.BaseStream.Position = 18993612
                    Dim PenaltyMW2 As Short = CShort(TextBoxPenaltyMW2.Text)
                    Writer.Write(PenaltyMW2)

                    Writer.BaseStream.Position = 18993629
                    ' Fields 3 and 4 are single bytes, while fields 1, 2 and 5 are two-byte
                    ' Shorts. The block therefore touches 18993568-69, 18993612-13, 18993629,
                    ' 18993633 and 18993636-37.
                    Dim PenaltyMW3 As Byte = CByte(TextBoxPenaltyMW3.Text)
                    Writer.Write(PenaltyMW3)

                    Writer.BaseStream.Position = 18993633
                    Dim PenaltyMW4 As Byte = CByte(TextBoxPenaltyMW4.Text)
                    Writer.Write(PenaltyMW4)

                    Writer.BaseStream.Position = 18993636
                    Dim PenaltyMW5 As Short = CShort(TextBoxPenaltyMW5.Text)
                    Writer.Write(PenaltyMW5)

                    ' The LS block reuses the same five text boxes. Each of its offsets is the first
                    ' block's plus 160 (18993568 + 160 = 18993728).
                    Writer.BaseStream.Position = 18993728 ' Penalty LS
                    ' Because the LS block converts the same five boxes again, both blocks receive
                    ' identical values, and a bad box fails here even if it passed above.
                    Dim PenaltyLSMW1 As Short = CShort(TextBoxPenaltyMW1.Text)
                    Writer.Write(PenaltyLSMW1)

                    Writer.BaseStream.Position = 18993772
                    Dim PenaltyLSMW2 As Short = CShort(TextBoxPenaltyMW2.Text)
                    Writer.Write(PenaltyLSMW2)

                    Writer.BaseStream.Position = 18993789
                    Dim PenaltyLSMW3 As Byte = CByte(TextBoxPenaltyMW3.Text)
                    Writer.Write(PenaltyLSMW3)

                    Writer.BaseStream.Position = 18993793
                    Dim PenaltyLSMW4 As Byte = CByte(TextBoxPenaltyMW4.Text)
                    Writer.Write(PenaltyLSMW4)

                    Writer.BaseStream.Position = 18993796
                    Dim PenaltyLSMW5 As Short = CShort(TextBoxPenaltyMW5.Text)
                    Writer.Write(PenaltyLSMW5)
                End If

                ' The manual far value goes to 18993629, the byte PenaltyMW3 uses. The near value
                ' goes to 18993633, where PenaltyMW4 goes. Near is a Short, so its high byte also
                ' lands at 18993634.
                If RadioButtonPenaltyManually.Checked Then
                    Writer.BaseStream.Position = 18993629 ' manually
                    Dim TextBoxPenaltyManuallyFar1 As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    Writer.Write(TextBoxPenaltyManuallyFar1)

                    Writer.BaseStream.Position = 18993633
                    Dim TextBoxPenaltyManuallyNear1 As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    Writer.Write(TextBoxPenaltyManuallyNear1)

                    ' 18993789 and 18993793 are 18993629 and 18993633 plus 160, matching the LS
                    ' block's spacing above.
                    Writer.BaseStream.Position = 18993789 ' manuallyLS
                    Dim TextBoxPenaltyManuallyFar2 As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    Writer.Write(TextBoxPenaltyManuallyFar2)

                    Writer.BaseStream.Position = 18993793
                    Dim TextBoxPenaltyManuallyNear2 As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    Writer.Write(TextBoxPenaltyManuallyNear2)
                End If

                ' Angel
                If CheckBoxSetAngel.Checked Then
                    ' Each list item goes to the next byte from 10655889, so item 0 writes
                    ' 10655889 and item 3 writes 10655892. An empty list writes nothing.
                    For i1 As Integer = 0 To ListBoxAngel1.Items.Count - 1
                        ' Selecting the item is how its text is read: ListBox.Text returns the
                        ' selected item's text. That is the item just selected as long as the list
                        ' allows only one selection at a time. The loop leaves the last item
                        ' selected.
                        ListBoxAngel1.SetSelected(i1, True)
                        Writer.BaseStream.Position = 10655889 + i1 * 1
                        Dim ListBoxAngel1Value As Byte = CByte(ListBoxAngel1.Text)
                        Writer.Write(ListBoxAngel1Value)
                    Next

                    ' The second angle list starts at 10656072, 183 bytes after the first list's
                    ' start, with the same one-byte step per item.
                    For i2 As Integer = 0 To ListBoxAngel2.Items.Count - 1
                        ListBoxAngel2.SetSelected(i2, True)
                        Writer.BaseStream.Position = 10656072 + i2 * 1
                        Dim ListBoxAngel2Value As Byte = CByte(ListBoxAngel2.Text)
                        Writer.Write(ListBoxAngel2Value)
                    Next

                    ' This runs after the second loop, so it replaces the byte that the second
                    ' list's item 1 wrote at 10656072 + 1 = 10656073. Moving it before the loop
                    ' would let the list value win instead.
                    Writer.BaseStream.Position = 10656073
                    Dim ListBoxAngel3Value As Byte = CByte(TextBoxAngel1.Text)
                    Writer.Write(ListBoxAngel3Value)
                End If

                ' The intro list and the kick-off list below both start at 19000944, so the branch
                ' that runs supplies those bytes. If both options were checked, the kick-off list
                ' runs second and its values remain wherever the two ranges overlap.
                If RadioButtonIntroModdingway.Checked Then
                    For MWCineWrite As Integer = 0 To ListBoxMWCinematic.Items.Count - 1
                        ListBoxMWCinematic.SetSelected(MWCineWrite, True)
                        ' Item 2, for example, goes to 19000944 + 2 = 19000946. The list's Text is
                        ' read only after SetSelected, as in the angle loops.
                        Writer.BaseStream.Position = 19000944 + MWCineWrite * 1
                        Dim ListBoxMWCinematicValue As Byte = CByte(ListBoxMWCinematic.Text)
                        Writer.Write(ListBoxMWCinematicValue)
                    Next
                End If

                ' Disable Kick Off Cinematic
                If RadioButtonDisableCinematics.Checked Then
                    For DCKOCWrite As Integer = 0 To ListBoxDisableKickOffCine.Items.Count - 1
                        ListBoxDisableKickOffCine.SetSelected(DCKOCWrite, True)
                        ' Same start and one-byte step as the intro list, so item 0 here
                        ' overwrites the intro list's first byte.
                        Writer.BaseStream.Position = 19000944 + DCKOCWrite * 1
                        Dim ListBoxDisableCinematicsValue As Byte = CByte(ListBoxDisableKickOffCine.Text)
                        Writer.Write(ListBoxDisableCinematicsValue)
                    Next
                End If
            Finally
                ' Close also closes the underlying FileStream and ends its exclusive hold, so a
                ' following branch can open the file again. Being in Finally, it runs even when a
                ' conversion throws midway.
                Writer.Close()
            End Try
        End If


        ' Only the camera offsets differ from the first branch. The penalty, angle and cinematic
        ' offsets below are unchanged.
        If RadioButtonManuell.Checked And CheckBoxEXE11Load.Checked Then ' EXE Manuell speichern
            ' When the first branch also ran, its writer is already closed by its Finally, so this
            ' open is not blocked by it.
            Dim Writer As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open)) ' pes2011.exe in Writer laden
            Try

                ' Each camera offset in this branch is the first branch's offset plus 2464, e.g.
                ' 16437794 + 2464 = 16440258.
                Writer.BaseStream.Position = 16440258 ' Normalclose
                Dim NormalCloseHeight As Byte = CByte(TextBoxNormalCloseHeight.Text)
                Writer.Write(NormalCloseHeight)

                Writer.BaseStream.Position = 16440266
                Dim NormalCloseNear As Byte = CByte(TextBoxNormalCloseNear.Text)
                Writer.Write(NormalCloseNear)

                Writer.BaseStream.Position = 16440271
                Dim NormalCloseFar As Byte = CByte(TextBoxNormalCloseFar.Text)
                Writer.Write(NormalCloseFar)

                Writer.BaseStream.Position = 16440294 ' Normalmedium
                Dim NormalMediumHeight As Byte = CByte(TextBoxNormalMediumHeight.Text)
                Writer.Write(NormalMediumHeight)

                Writer.BaseStream.Position = 16440302
                Dim NormalMediumNear As Byte = CByte(TextBoxNormalMediumNear.Text)
                Writer.Write(NormalMediumNear)

                Writer.BaseStream.Position = 16440307
                Dim NormalMediumFar As Byte = CByte(TextBoxNormalMediumFar.Text)
                Writer.Write(NormalMediumFar)

                Writer.BaseStream.Position = 16440330 ' Normallong
                Dim NormalLongHeight As Byte = CByte(TextBoxNormalLongHeight.Text)
                Writer.Write(NormalLongHeight)

                Writer.BaseStream.Position = 16440338
                Dim NormalLongNear As Byte = CByte(TextBoxNormalLongNear.Text)
                Writer.Write(NormalLongNear)

                Writer.BaseStream.Position = 16440343
                Dim NormalLongFar As Byte = CByte(TextBoxNormalLongFar.Text)
                Writer.Write(NormalLongFar)

                Writer.BaseStream.Position = 16440366 ' Widecam
                Dim WideHeight As Byte = CByte(TextBoxWideHeight.Text)
                Writer.Write(WideHeight)


                ' The wide near and far offsets keep the 8 and 13 spacing after the shifted height
                ' at 16440366.
                Writer.BaseStream.Position = 16440374
                Dim WideNear As Byte = CByte(TextBoxWideNear.Text)
                Writer.Write(WideNear)

                Writer.BaseStream.Position = 16440379
                Dim WideFar As Byte = CByte(TextBoxWideFar.Text)
                Writer.Write(WideFar)

                ' TV1 still starts 72 bytes after the wide group: 16440366 + 72 = 16440438.
                Writer.BaseStream.Position = 16440438 ' TV1
                Dim TV1High As Byte = CByte(TextBoxTV1Height.Text)
                Writer.Write(TV1High)

                Writer.BaseStream.Position = 16440446
                Dim TV1Near As Byte = CByte(TextBoxTV1Near.Text)
                Writer.Write(TV1Near)

                Writer.BaseStream.Position = 16440451
                Dim TV1Far As Byte = CByte(TextBoxTV1Far.Text)
                Writer.Write(TV1Far)

                ' As in the first branch, only TV2's height is written.
                Writer.BaseStream.Position = 16440470 ' TV2
                Dim TV2High As Byte = CByte(TextBoxTV2Height.Text)
                Writer.Write(TV2High)

                Writer.BaseStream.Position = 16440690 ' Vertical Wide
                Dim VWideHeight As Byte = CByte(TextBoxVWideHeight.Text)
                Writer.Write(VWideHeight)

                Writer.BaseStream.Position = 16440698
                Dim VWideNear As Byte = CByte(TextBoxVWideNear.Text)
                Writer.Write(VWideNear)

                Writer.BaseStream.Position = 16440703
                Dim VWideFar As Byte = CByte(TextBoxVWideFar.Text)
                Writer.Write(VWideFar)

                Writer.BaseStream.Position = 16440726 ' Player
                Dim PlayerHeight As Byte = CByte(TextBoxPlayerHeight.Text)
                Writer.Write(PlayerHeight)

                Writer.BaseStream.Position = 16440734
                Dim PlayerNear As Byte = CByte(TextBoxPlayerNear.Text)
                Writer.Write(PlayerNear)

                Writer.BaseStream.Position = 16440739
                Dim PlayerFar As Byte = CByte(TextBoxPlayerFar.Text)
                Writer.Write(PlayerFar)

                ' The extra byte follows the same shift: 16438235 + 2464 = 16440699, one past
                ' Vertical Wide near at 16440698.
                If ComboBoxCameraType.Text = "Vertical Wide" Then
                    Writer.BaseStream.Position = 16440699
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    Writer.Write(TextBoxDummy_Value)
                End If

                If ComboBoxCameraType.Text = "Normal Close" Then
                    Writer.BaseStream.Position = 16440267
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    Writer.Write(TextBoxDummy_Value)
                End If

                If ComboBoxCameraType.Text = "Player" Then
                    Writer.BaseStream.Position = 16440735
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    Writer.Write(TextBoxDummy_Value)
                End If


                ' Penalty
                If RadioButtonPenaltyModdingway.Checked Then
                    Writer.BaseStream.Position = 18993568
                    Dim PenaltyMW1 As Short = CShort(TextBoxPenaltyMW1.Text)
                    Writer.Write(PenaltyMW1)

                    Writer.BaseStream.Position = 18993612
                    Dim PenaltyMW2 As Short = CShort(TextBoxPenaltyMW2.Text)
                    Writer.Write(PenaltyMW2)

                    Writer.BaseStream.Position = 18993629
                    Dim PenaltyMW3 As Byte = CByte(TextBoxPenaltyMW3.Text)
                    Writer.Write(PenaltyMW3)

                    Writer.BaseStream.Position = 18993633
                    Dim PenaltyMW4 As Byte = CByte(TextBoxPenaltyMW4.Text)
                    Writer.Write(PenaltyMW4)

                    Writer.BaseStream.Position = 18993636
                    Dim PenaltyMW5 As Short = CShort(TextBoxPenaltyMW5.Text)
                    Writer.Write(PenaltyMW5)

                    Writer.BaseStream.Position = 18993728 ' Penalty LS
                    Dim PenaltyLSMW1 As Short = CShort(TextBoxPenaltyMW1.Text)
                    Writer.Write(PenaltyLSMW1)

                    Writer.BaseStream.Position = 18993772
                    Dim PenaltyLSMW2 As Short = CShort(TextBoxPenaltyMW2.Text)
                    Writer.Write(PenaltyLSMW2)

                    Writer.BaseStream.Position = 18993789
                    Dim PenaltyLSMW3 As Byte = CByte(TextBoxPenaltyMW3.Text)
                    Writer.Write(PenaltyLSMW3)

                    Writer.BaseStream.Position = 18993793
                    Dim PenaltyLSMW4 As Byte = CByte(TextBoxPenaltyMW4.Text)
                    Writer.Write(PenaltyLSMW4)

                    Writer.BaseStream.Position = 18993796
                    Dim PenaltyLSMW5 As Short = CShort(TextBoxPenaltyMW5.Text)
                    Writer.Write(PenaltyLSMW5)
                End If

                ' Same far and near pair as in the first branch: far as one byte at 18993629, near
                ' as a two-byte Short at 18993633.
                If RadioButtonPenaltyManually.Checked Then
                    Writer.BaseStream.Position = 18993629
                    Dim PenaltyManuallyFar As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    Writer.Write(PenaltyManuallyFar)

                    Writer.BaseStream.Position = 18993633
                    Dim PenaltyManuallyNear As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    Writer.Write(PenaltyManuallyNear)

                    Writer.BaseStream.Position = 18993789
                    Dim PenaltyManuallyFarLS As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    Writer.Write(PenaltyManuallyFarLS)

                    Writer.BaseStream.Position = 18993793
                    Dim PenaltyManuallyNearLS As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    Writer.Write(PenaltyManuallyNearLS)
                End If

                ' Angel
                If CheckBoxSetAngel.Checked Then
                    ' The angle lists carry no version shift and use the first branch's offsets.
                    For i1 As Integer = 0 To ListBoxAngel1.Items.Count - 1
                        ListBoxAngel1.SetSelected(i1, True)
                        Writer.BaseStream.Position = 10655889 + i1 * 1
                        Dim ListBoxAngel1Value As Byte = CByte(ListBoxAngel1.Text)
                        Writer.Write(ListBoxAngel1Value)
                    Next

                    For i2 As Integer = 0 To ListBoxAngel2.Items.Count - 1
                        ListBoxAngel2.SetSelected(i2, True)
                        Writer.BaseStream.Position = 10656072 + i2 * 1
                        Dim ListBoxAngel2Value As Byte = CByte(ListBoxAngel2.Text)
                        Writer.Write(ListBoxAngel2Value)
                    Next

                    ' As in the first branch, this write comes after the second list's loop, so it
                    ' decides the byte at 10656073.
                    Writer.BaseStream.Position = 10656073
                    Dim ListBoxAngel3Value As Byte = CByte(TextBoxAngel1.Text)
                    Writer.Write(ListBoxAngel3Value)
                End If

                ' Intro Cinematic
                If RadioButtonIntroModdingway.Checked Then
                    ' The intro list starts at 19000944 in both versions.
                    For MWCineWrite As Integer = 0 To ListBoxMWCinematic.Items.Count - 1
                        ListBoxMWCinematic.SetSelected(MWCineWrite, True)
                        Writer.BaseStream.Position = 19000944 + MWCineWrite * 1
                        Dim ListBoxMWCinematicValue As Byte = CByte(ListBoxMWCinematic.Text)
                        Writer.Write(ListBoxMWCinematicValue)
                    Next
                End If

                ' Disable Kick Off Cinematic
                If RadioButtonDisableCinematics.Checked Then
                    ' Starts at the intro list's offset 19000944 as well, so the two options fill
                    ' the same range.
                    For DCKOCWrite As Integer = 0 To ListBoxDisableKickOffCine.Items.Count - 1
                        ListBoxDisableKickOffCine.SetSelected(DCKOCWrite, True)
                        Writer.BaseStream.Position = 19000944 + DCKOCWrite * 1
                        Dim ListBoxDisableCinematicsValue As Byte = CByte(ListBoxDisableKickOffCine.Text)
                        Writer.Write(ListBoxDisableCinematicsValue)
                    Next
                End If
            Finally
                ' Runs whether the branch finished or a conversion threw partway through.
                Writer.Close()
            End Try
        End If


        ' The chosen path goes into TextBoxPfad before the file is opened, so this writer and
        ' later manual saves use it. This branch writes the cameras at the offsets of the manual
        ' branch of the picked version.
        If RadioButtonINI.Checked Then ' EXE INI laden
            ' The dialog is used only to pick a file name. Choosing Cancel skips every write in
            ' this branch, but the completion message below still appears.
            Dim Datei As OpenFileDialog = New OpenFileDialog
            ' Filter items are separated by the pipe symbol "|".
            Datei.Filter = "Bin-File (pes2011.exe)|*.exe"
            ' Preselects the expected executable name in the dialog.
            Datei.FileName = "pes2011.exe"
            Datei.Title = "Datei Öffnen"
            If Datei.ShowDialog() = DialogResult.OK Then
                TextBoxPfad.Text = Datei.FileName
                ' The dialog's default existence check rejects a name that does not exist before
                ' this open is reached.
                Dim Writer As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
                Try
                    ' The other version's cameras lie 2464 bytes further on, as in the second branch.
                    Dim VersionShift As Integer = If(CheckBoxEXE11Load.Checked, 2464, 0)

                    ' pes2011.exe in Writer laden
                    Writer.BaseStream.Position = 16437794 + VersionShift ' Normalclose
                    ' With VersionShift at 2464, this write lands on 16440258, the second branch's
                    ' Normal Close height offset.
                    Dim NC_Height As Byte = CByte(TextBoxNormalCloseHeight.Text)
                    Writer.Write(NC_Height)

                    Writer.BaseStream.Position = 16437802 + VersionShift
                    Dim NC_Near As Byte = CByte(TextBoxNormalCloseNear.Text)
                    Writer.Write(NC_Near)

                    Writer.BaseStream.Position = 16437807 + VersionShift
                    Dim NC_Far As Byte = CByte(TextBoxNormalCloseFar.Text)
                    Writer.Write(NC_Far)

                    Writer.BaseStream.Position = 16437830 + VersionShift ' Normalmedium
                    Dim NM_Height As Byte = CByte(TextBoxNormalMediumHeight.Text)
                    Writer.Write(NM_Height)

                    Writer.BaseStream.Position = 16437838 + VersionShift
                    Dim NM_Near As Byte = CByte(TextBoxNormalMediumNear.Text)
                    Writer.Write(NM_Near)

                    Writer.BaseStream.Position = 16437843 + VersionShift
                    Dim NM_Far As Byte = CByte(TextBoxNormalMediumFar.Text)
                    Writer.Write(NM_Far)

                    Writer.BaseStream.Position = 16437866 + VersionShift ' Normallong
                    Dim NL_Height As Byte = CByte(TextBoxNormalLongHeight.Text)
                    Writer.Write(NL_Height)

                    Writer.BaseStream.Position = 16437874 + VersionShift
                    Dim NL_Near As Byte = CByte(TextBoxNormalLongNear.Text)
                    Writer.Write(NL_Near)

                    Writer.BaseStream.Position = 16437879 + VersionShift
                    Dim NL_Far As Byte = CByte(TextBoxNormalLongFar.Text)
                    Writer.Write(NL_Far)

                    Writer.BaseStream.Position = 16437902 + VersionShift ' Widecam
                    Dim W_Height As Byte = CByte(TextBoxWideHeight.Text)
                    Writer.Write(W_Height)

                    Writer.BaseStream.Position = 16437910 + VersionShift
                    Dim W_Near As Byte = CByte(TextBoxWideNear.Text)
                    Writer.Write(W_Near)

                    Writer.BaseStream.Position = 16437915 + VersionShift
                    Dim W_Far As Byte = CByte(TextBoxWideFar.Text)
                    Writer.Write(W_Far)

                    Writer.BaseStream.Position = 16437974 + VersionShift ' TV1
                    Dim TV1_Height As Byte = CByte(TextBoxTV1Height.Text)
                    Writer.Write(TV1_Height)

                    Writer.BaseStream.Position = 16437982 + VersionShift
                    Dim TV1_Near As Byte = CByte(TextBoxTV1Near.Text)
                    Writer.Write(TV1_Near)

                    Writer.BaseStream.Position = 16437987 + VersionShift
                    Dim TV1_Far As Byte = CByte(TextBoxTV1Far.Text)
                    Writer.Write(TV1_Far)

                    ' Only TV2's height is written, shifted like every camera offset.
                    Writer.BaseStream.Position = 16438006 + VersionShift ' TV2
                    Dim TV2_Height As Byte = CByte(TextBoxTV2Height.Text)
                    Writer.Write(TV2_Height)

                    Writer.BaseStream.Position = 16438226 + VersionShift ' Vertical Wide
                    Dim VW_Height As Byte = CByte(TextBoxVWideHeight.Text)
                    Writer.Write(VW_Height)

                    Writer.BaseStream.Position = 16438234 + VersionShift
                    Dim VW_Near As Byte = CByte(TextBoxVWideNear.Text)
                    Writer.Write(VW_Near)

                    Writer.BaseStream.Position = 16438239 + VersionShift
                    Dim VW_Far As Byte = CByte(TextBoxVWideFar.Text)
                    Writer.Write(VW_Far)

                    Writer.BaseStream.Position = 16438262 + VersionShift ' Player
                    Dim P_Height As Byte = CByte(TextBoxPlayerHeight.Text)
                    Writer.Write(P_Height)

                    Writer.BaseStream.Position = 16438270 + VersionShift
                    Dim P_Near As Byte = CByte(TextBoxPlayerNear.Text)
                    Writer.Write(P_Near)

                    Writer.BaseStream.Position = 16438275 + VersionShift
                    Dim P_Far As Byte = CByte(TextBoxPlayerFar.Text)
                    Writer.Write(P_Far)

                    If ComboBoxCameraType.Text = "Vertical Wide" Then
                        ' The combo box extras take the same shift, e.g. 16438235 + 2464 =
                        ' 16440699 for Vertical Wide.
                        Writer.BaseStream.Position = 16438235 + VersionShift
                        Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                        Writer.Write(TextBoxDummy_Value)
                    End If

                    If ComboBoxCameraType.Text = "Normal Close" Then
                        Writer.BaseStream.Position = 16437803 + VersionShift
                        Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                        Writer.Write(TextBoxDummy_Value)
                    End If

                    If ComboBoxCameraType.Text = "Player" Then
                        Writer.BaseStream.Position = 16438271 + VersionShift
                        Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                        Writer.Write(TextBoxDummy_Value)
                    End If

                    ' Penalty
                    If RadioButtonPenaltyModdingway.Checked Then
                        ' The penalty offsets take no VersionShift and match both manual branches.
                        Writer.BaseStream.Position = 18993568
                        Dim Penalty_MW1 As Short = CShort(TextBoxPenaltyMW1.Text)
                        Writer.Write(Penalty_MW1)

                        Writer.BaseStream.Position = 18993612
                        Dim Penalty_MW2 As Short = CShort(TextBoxPenaltyMW2.Text)
                        Writer.Write(Penalty_MW2)

                        Writer.BaseStream.Position = 18993629
                        Dim Penalty_MW3 As Byte = CByte(TextBoxPenaltyMW3.Text)
                        Writer.Write(Penalty_MW3)

                        Writer.BaseStream.Position = 18993633
                        Dim Penalty_MW4 As Byte = CByte(TextBoxPenaltyMW4.Text)
                        Writer.Write(Penalty_MW4)

                        Writer.BaseStream.Position = 18993636
                        Dim Penalty_MW5 As Short = CShort(TextBoxPenaltyMW5.Text)
                        Writer.Write(Penalty_MW5)

                        Writer.BaseStream.Position = 18993728 ' Penalty LS
                        Dim PenaltyLS_MW1 As Short = CShort(TextBoxPenaltyMW1.Text)
                        Writer.Write(PenaltyLS_MW1)

                        Writer.BaseStream.Position = 18993772
                        Dim PenaltyLS_MW2 As Short = CShort(TextBoxPenaltyMW2.Text)
                        Writer.Write(PenaltyLS_MW2)

                        Writer.BaseStream.Position = 18993789
                        Dim PenaltyLS_MW3 As Byte = CByte(TextBoxPenaltyMW3.Text)
                        Writer.Write(PenaltyLS_MW3)

                        Writer.BaseStream.Position = 18993793
                        Dim PenaltyLS_MW4 As Byte = CByte(TextBoxPenaltyMW4.Text)
                        Writer.Write(PenaltyLS_MW4)

                        Writer.BaseStream.Position = 18993796
                        Dim PenaltyLS_MW5 As Short = CShort(TextBoxPenaltyMW5.Text)
                        Writer.Write(PenaltyLS_MW5)
                    End If

                    ' The manual far and near values reuse the third and fourth penalty offsets
                    ' and their LS copies 160 bytes later.
                    If RadioButtonPenaltyManually.Checked Then
                        Writer.BaseStream.Position = 18993629
                        Dim PenaltyMF As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                        Writer.Write(PenaltyMF)

                        Writer.BaseStream.Position = 18993633
                        Dim PenaltyMN As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                        Writer.Write(PenaltyMN)

                        Writer.BaseStream.Position = 18993789
                        Dim PenaltyLSMF As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                        Writer.Write(PenaltyLSMF)

                        Writer.BaseStream.Position = 18993793
                        Dim PenaltyLSMN As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                        Writer.Write(PenaltyLSMN)
                    End If

                    ' Angel
                    If CheckBoxSetAngel.Checked Then
                        ' The angle and cinematic writes below also ignore VersionShift.
                        For i1 As Integer = 0 To ListBoxAngel1.Items.Count - 1
                            ListBoxAngel1.SetSelected(i1, True)
                            Writer.BaseStream.Position = 10655889 + i1 * 1
                            Dim ListBoxAngel1Value As Byte = CByte(ListBoxAngel1.Text)
                            Writer.Write(ListBoxAngel1Value)
                        Next

                        For i2 As Integer = 0 To ListBoxAngel2.Items.Count - 1
                            ListBoxAngel2.SetSelected(i2, True)
                            Writer.BaseStream.Position = 10656072 + i2 * 1
                            Dim ListBoxAngel2Value As Byte = CByte(ListBoxAngel2.Text)
                            Writer.Write(ListBoxAngel2Value)
                        Next

                        ' Written after the second loop, so it replaces the list's byte at
                        ' 10656073.
                        Writer.BaseStream.Position = 10656073
                        Dim ListBoxAngel3Value As Byte = CByte(TextBoxAngel1.Text)
                        Writer.Write(ListBoxAngel3Value)
                    End If

                    If RadioButtonIntroModdingway.Checked Then
                        ' Same start offset 19000944 as the kick-off list below.
                        For MWCineWrite As Integer = 0 To ListBoxMWCinematic.Items.Count - 1
                            ListBoxMWCinematic.SetSelected(MWCineWrite, True)
                            Writer.BaseStream.Position = 19000944 + MWCineWrite * 1
                            Dim ListBoxMWCinematicValue As Byte = CByte(ListBoxMWCinematic.Text)
                            Writer.Write(ListBoxMWCinematicValue)
                        Next
                    End If

                    ' Disable Kick Off Cinematic
                    If RadioButtonDisableCinematics.Checked Then
                        For DCKOCWrite As Integer = 0 To ListBoxDisableKickOffCine.Items.Count - 1
                            ListBoxDisableKickOffCine.SetSelected(DCKOCWrite, True)
                            Writer.BaseStream.Position = 19000944 + DCKOCWrite * 1
                            Dim ListBoxDisableCinematicsValue As Byte = CByte(ListBoxDisableKickOffCine.Text)
                            Writer.Write(ListBoxDisableCinematicsValue)
                        Next
                    End If

                Finally
                    ' Closes the writer and its stream, even when a conversion in this branch
                    ' threw.
                    Writer.Close()
                End Try
            End If
        End If
        ' Shown whenever execution gets here: after any branch finishes, after the dialog is
        ' cancelled, and when no branch's condition held, in which case nothing was written. An
        ' exception from File.Open or from a conversion leaves this line unreached.
        MessageBox.Show("pes2011.exe saved...", "Done...", MessageBoxButtons.OK)
    End Sub

End Class
End Namespace
