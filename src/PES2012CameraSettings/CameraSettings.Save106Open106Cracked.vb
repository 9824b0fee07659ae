' Loads camera and replay settings from fixed absolute byte offsets of a chosen executable into
' the form's text boxes, and writes the boxes back to the same kind of offsets. The open handler
' records the path in TextBoxPfad, fills one text box per byte plus one 32-bit value, switches
' menu items into a loaded state, and then writes each entry of ListBoxPES12OriginalCameras into a
' byte run of the same file. The two save handlers reopen whatever path TextBoxPfad holds at click
' time and turn each box into a byte with CByte before writing it. So a save only makes sense once
' the path box names an existing, writable file. Both save handlers share the same text boxes but
' target different offset sets.
Imports System.IO

Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes 40 camera bytes, eight groups of five, to the same offsets the open handler reads, so
    ''' a value opened and saved unchanged goes back to where it came from. Within a group, height,
    ''' near, far, angle and modulator sit at base, base+8, base+13, base+24 and base+25.
    ''' NormalWide, for example, uses 17969326, 17969334, 17969339, 17969350 and 17969351.
    ''' </summary>
    Private Sub ToolStripSave106Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave106Cracked.Click
   
        ' FileMode.Open requires the file to exist and opens it for reading and writing. This call
        ' runs before Try, so a missing file or an empty path throws before anything is written,
        ' and there is then no writer to close.
        Dim binaryWriterHandleV As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
        ' Each value is converted just before its own write, so a bad box part way through stops
        ' the handler there. For example, a non-numeric TextBoxLongFar leaves the 23 values before
        ' it written and the remaining 17 not written.
        Try

            ' Group bases in this method are whole multiples of 76 bytes apart: MidRange 17969174,
            ' Long 17969250, NormalWide 17969326, Pitch 17969402, Blimp 17969478, LiveBroad
            ' 17969706, VertWide 17970086 and Player 17970162.
            binaryWriterHandleV.BaseStream.Position = 17969326
            ' CByte accepts numeric text from 0 to 255. Text such as "abc" or an empty box throws
            ' InvalidCastException, while "256" or "-1" throws OverflowException. A fraction is
            ' rounded half to even, so "2.5" becomes 2 and "3.5" becomes 4.
            Dim NormalWideHeight As Byte = CByte(TextBoxNormalWideHeight.Text)
            ' Write(Byte) emits exactly one byte and moves the position on by one, which is why
            ' every field sets Position itself rather than relying on where the previous write
            ' ended.
            binaryWriterHandleV.Write(NormalWideHeight)

            binaryWriterHandleV.BaseStream.Position = 17969334
            Dim Normalwide_Near As Byte = CByte(TextBoxNormalwideNear.Text)
            binaryWriterHandleV.Write(Normalwide_Near)

            binaryWriterHandleV.BaseStream.Position = 17969339
            Dim Normalwide_Far As Byte = CByte(TextBoxNormalWideFar.Text)
            binaryWriterHandleV.Write(Normalwide_Far)
            '------------------------------------------------
            binaryWriterHandleV.BaseStream.Position = 17969478
            Dim NormalBlimpHeight As Byte = CByte(TextBoxNormalBlimpHeight.Text)
            binaryWriterHandleV.Write(NormalBlimpHeight)

            binaryWriterHandleV.BaseStream.Position = 17969486
            Dim NormalBlimpNear As Byte = CByte(TextBoxNormalBlimpNear.Text)
            binaryWriterHandleV.Write(NormalBlimpNear)

            binaryWriterHandleV.BaseStream.Position = 17969491
            Dim NormalBlimpFar As Byte = CByte(TextBoxNormalBlimpFar.Text)
            binaryWriterHandleV.Write(NormalBlimpFar)
            '---------------------   Pitch

            binaryWriterHandleV.BaseStream.Position = 17969402
            Dim PitchHeight As Byte = CByte(TextBoxPitchHeight.Text)
            binaryWriterHandleV.Write(PitchHeight)

            binaryWriterHandleV.BaseStream.Position = 17969410
            Dim PitchNear As Byte = CByte(TextBoxPitchNear.Text)
            binaryWriterHandleV.Write(PitchNear)

            binaryWriterHandleV.BaseStream.Position = 17969415
            Dim PitchFar As Byte = CByte(TextBoxPitchFar.Text)
            binaryWriterHandleV.Write(PitchFar)
            '---------------------   VerWide

            binaryWriterHandleV.BaseStream.Position = 17970086
            Dim VerWideHeight As Byte = CByte(TextBoxVertWideHeight.Text)
            binaryWriterHandleV.Write(VerWideHeight)

            binaryWriterHandleV.BaseStream.Position = 17970094
            Dim VerWideNear As Byte = CByte(TextBoxVertWideNear.Text)
            binaryWriterHandleV.Write(VerWideNear)

            binaryWriterHandleV.BaseStream.Position = 17970099
            Dim VerWideFar As Byte = CByte(TextBoxVertWideFar.Text)
            binaryWriterHandleV.Write(VerWideFar)
            '---------------------   Player

            binaryWriterHandleV.BaseStream.Position = 17970162
            Dim PlayHeight As Byte = CByte(TextBoxPlayHeight.Text)
            binaryWriterHandleV.Write(PlayHeight)

            binaryWriterHandleV.BaseStream.Position = 17970170
            Dim PlayNear As Byte = CByte(TextBoxPlayNear.Text)
            binaryWriterHandleV.Write(PlayNear)

            binaryWriterHandleV.BaseStream.Position = 17970175
            Dim PlayFar As Byte = CByte(TextBoxPlayFar.Text)
            binaryWriterHandleV.Write(PlayFar)
            '---------------------   Cam normal wide
            binaryWriterHandleV.BaseStream.Position = 17969706
            ' LiveBroad's base is 228 bytes, three 76-byte steps, past Blimp's base of 17969478;
            ' the bytes in between are not written by this handler.
            Dim LiveBroadHeight As Byte = CByte(TextBoxLiveBroadHeight.Text)
            binaryWriterHandleV.Write(LiveBroadHeight)

            binaryWriterHandleV.BaseStream.Position = 17969714
            Dim LiveBroadNear As Byte = CByte(TextBoxLiveBroadNear.Text)
            binaryWriterHandleV.Write(LiveBroadNear)

            binaryWriterHandleV.BaseStream.Position = 17969719
            Dim LiveBroadFar As Byte = CByte(TextBoxLiveBroadFar.Text)
            binaryWriterHandleV.Write(LiveBroadFar)

            binaryWriterHandleV.BaseStream.Position = 17969174
            Dim MidRangeHeight As Byte = CByte(TextBoxMidRangeHeight.Text)
            binaryWriterHandleV.Write(MidRangeHeight)

            binaryWriterHandleV.BaseStream.Position = 17969182
            Dim MidRangeNear As Byte = CByte(TextBoxMidRangeNear.Text)
            binaryWriterHandleV.Write(MidRangeNear)

            binaryWriterHandleV.BaseStream.Position = 17969187
            Dim MidRangeFar As Byte = CByte(TextBoxMidRangeFar.Text)
            binaryWriterHandleV.Write(MidRangeFar)

            binaryWriterHandleV.BaseStream.Position = 17969250
            Dim LongHeight As Byte = CByte(TextBoxLongHeight.Text)
            binaryWriterHandleV.Write(LongHeight)

            binaryWriterHandleV.BaseStream.Position = 17969258
            Dim LongNear As Byte = CByte(TextBoxLongNear.Text)
            binaryWriterHandleV.Write(LongNear)

            binaryWriterHandleV.BaseStream.Position = 17969263
            Dim LongFar As Byte = CByte(TextBoxLongFar.Text)
            binaryWriterHandleV.Write(LongFar)

            '--------------------      Pitch

            binaryWriterHandleV.BaseStream.Position = 17969426
            ' Angle bytes sit 24 bytes past their group's height byte, here 17969402 + 24 =
            ' 17969426.
            Dim AnglePitch As Byte = CByte(TextBoxAnglePitch.Text)
            binaryWriterHandleV.Write(AnglePitch)
            '--------------------      Wide
            binaryWriterHandleV.BaseStream.Position = 17969350
            Dim AngleWide As Byte = CByte(TextBoxAngleWide.Text)
            binaryWriterHandleV.Write(AngleWide)
            '--------------------      Long
            binaryWriterHandleV.BaseStream.Position = 17969274
            Dim AngleLong As Byte = CByte(TextBoxAnglelLong.Text)
            binaryWriterHandleV.Write(AngleLong)
            '--------------------      Mid
            binaryWriterHandleV.BaseStream.Position = 17969198
            Dim AngleMidRange As Byte = CByte(TextBoxAngleMidRange.Text)
            binaryWriterHandleV.Write(AngleMidRange)
            '-----------------------------------   B&W
            binaryWriterHandleV.BaseStream.Position = 17969730
            Dim AngleLiveBroad As Byte = CByte(TextBoxAngleLiveBroad.Text)
            binaryWriterHandleV.Write(AngleLiveBroad)
            '-----------------------
            binaryWriterHandleV.BaseStream.Position = 17969502
            Dim AngleBlimp As Byte = CByte(TextBoxAngleBlimp.Text)
            binaryWriterHandleV.Write(AngleBlimp)
            '------------------     VerWide

            binaryWriterHandleV.BaseStream.Position = 17970110
            ' VertWide and Player follow the same rule: 17970086 + 24 = 17970110 and 17970162 + 24
            ' = 17970186.
            Dim AngleVertiWide As Byte = CByte(TextBoxAngleVertiWide.Text)
            binaryWriterHandleV.Write(AngleVertiWide)

            '------------------     Player
            binaryWriterHandleV.BaseStream.Position = 17970186
            Dim AnglePlayer As Byte = CByte(TextBoxAnglePlayer.Text)
            binaryWriterHandleV.Write(AnglePlayer)

            ' -----------------------     Pitch
            ' -----------------------------------------------   > 1:
            binaryWriterHandleV.BaseStream.Position = 17969427
            ' Each modulator byte is the one right after its group's angle byte, so for Pitch it
            ' is 17969426 + 1 = 17969427.
            Dim ModulatorPitch As Byte = CByte(TextBoxModulatorPitch.Text)
            binaryWriterHandleV.Write(ModulatorPitch)
            '----------------------------------------------------- > 2:
            binaryWriterHandleV.BaseStream.Position = 17969351
            Dim ModulatorWide As Byte = CByte(TextBoxModulatorWide.Text)
            binaryWriterHandleV.Write(ModulatorWide)
            '------------------------------------------------------ > 3:
            binaryWriterHandleV.BaseStream.Position = 17969275
            Dim ModulatorLong As Byte = CByte(TextBoxModulatorLong.Text)
            binaryWriterHandleV.Write(ModulatorLong)
            '-------------------------------------------  > 4 : MidRange
            binaryWriterHandleV.BaseStream.Position = 17969199
            Dim ModulatorMidRange As Byte = CByte(TextBoxModulatorMidRange.Text)
            binaryWriterHandleV.Write(ModulatorMidRange)

            '----------------------     B&W
            binaryWriterHandleV.BaseStream.Position = 17969731
            Dim ModulatorLiveBroad As Byte = CByte(TextBoxModulatorLiveBroad.Text)
            binaryWriterHandleV.Write(ModulatorLiveBroad)
            '----------------------------       Blimp
            binaryWriterHandleV.BaseStream.Position = 17969503
            Dim ModulatorBlimp As Byte = CByte(TextBoxModulatorBlimp.Text)
            binaryWriterHandleV.Write(ModulatorBlimp)
            '---------------------------           VerWide
            binaryWriterHandleV.BaseStream.Position = 17970111
            Dim ModulatorVertiWide As Byte = CByte(TextBoxModulatorVertiWide.Text)
            binaryWriterHandleV.Write(ModulatorVertiWide)
            '---------------------------              Player
            binaryWriterHandleV.BaseStream.Position = 17970187
            Dim ModulatorPlayer As Byte = CByte(TextBoxModulatorPlayer.Text)
            binaryWriterHandleV.Write(ModulatorPlayer)

        Finally
            ' Closing flushes the writer and releases the file, also when a conversion above throws.
            ' The message only appears if every conversion and write above succeeded.
            binaryWriterHandleV.Close()
        End Try
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)


    End Sub

    ''' <summary>
    ''' Writes the same 40 camera values as the cracked save, each 3072 bytes further into the file;
    ''' NormalWideHeight, for example, goes to 17969326 + 3072 = 17972398. It then writes three
    ''' replay bytes that the cracked save does not touch. The open handler in this file reads the
    ''' cracked offsets, so values loaded there come from different positions than this handler
    ''' writes them to.
    ''' </summary>
    Private Sub ToolStripSave106Org_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave106Org.Click

        ' Opened before Try, as in the cracked save, so a missing file or empty path throws before
        ' any write and nothing needs closing.
        Dim binaryWriterHandleV As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
        Try

            binaryWriterHandleV.BaseStream.Position = 17972398
            ' The same CByte rules apply: each box must hold a whole number from 0 to 255, or the
            ' handler stops at that field with the earlier bytes already written.
            Dim NormalWideHeight As Byte = CByte(TextBoxNormalWideHeight.Text)
            binaryWriterHandleV.Write(NormalWideHeight)

            binaryWriterHandleV.BaseStream.Position = 17972406
            Dim Normalwide_Near As Byte = CByte(TextBoxNormalwideNear.Text)
            binaryWriterHandleV.Write(Normalwide_Near)

            binaryWriterHandleV.BaseStream.Position = 17972411
            Dim Normalwide_Far As Byte = CByte(TextBoxNormalWideFar.Text)
            binaryWriterHandleV.Write(Normalwide_Far)
            '------------------------------------------------
            binaryWriterHandleV.BaseStream.Position = 17972550
            Dim NormalBlimpHeight As Byte = CByte(TextBoxNormalBlimpHeight.Text)
            binaryWriterHandleV.Write(NormalBlimpHeight)

            binaryWriterHandleV.BaseStream.Position = 17972558
            Dim NormalBlimpNear As Byte = CByte(TextBoxNormalBlimpNear.Text)
            binaryWriterHandleV.Write(NormalBlimpNear)

            binaryWriterHandleV.BaseStream.Position = 17972563
            Dim NormalBlimpFar As Byte = CByte(TextBoxNormalBlimpFar.Text)
            binaryWriterHandleV.Write(NormalBlimpFar)
            '---------------------   Pitch

            binaryWriterHandleV.BaseStream.Position = 17972474
            Dim PitchHeight As Byte = CByte(TextBoxPitchHeight.Text)
            ' The five-byte group layout is unchanged by the 3072 shift: height 17972474, near +8,
            ' far +13, angle +24 at 17972498 and modulator +25 at 17972499.
            binaryWriterHandleV.Write(PitchHeight)

            binaryWriterHandleV.BaseStream.Position = 17972482
            Dim PitchNear As Byte = CByte(TextBoxPitchNear.Text)
            binaryWriterHandleV.Write(PitchNear)

            binaryWriterHandleV.BaseStream.Position = 17972487
            Dim PitchFar As Byte = CByte(TextBoxPitchFar.Text)
            binaryWriterHandleV.Write(PitchFar)
            '---------------------   VerWide

            binaryWriterHandleV.BaseStream.Position = 17973158
            ' VertWide and Player keep their place above LiveBroad after the shift, for example
            ' 17970086 + 3072 = 17973158.
            Dim VerWideHeight As Byte = CByte(TextBoxVertWideHeight.Text)
            binaryWriterHandleV.Write(VerWideHeight)

            binaryWriterHandleV.BaseStream.Position = 17973166
            Dim VerWideNear As Byte = CByte(TextBoxVertWideNear.Text)
            binaryWriterHandleV.Write(VerWideNear)

            binaryWriterHandleV.BaseStream.Position = 17973171
            Dim VerWideFar As Byte = CByte(TextBoxVertWideFar.Text)
            binaryWriterHandleV.Write(VerWideFar)
            '---------------------   Player

            binaryWriterHandleV.BaseStream.Position = 17973234
            Dim PlayHeight As Byte = CByte(TextBoxPlayHeight.Text)
            binaryWriterHandleV.Write(PlayHeight)

            binaryWriterHandleV.BaseStream.Position = 17973242
            Dim PlayNear As Byte = CByte(TextBoxPlayNear.Text)
            binaryWriterHandleV.Write(PlayNear)

            binaryWriterHandleV.BaseStream.Position = 17973247
            Dim PlayFar As Byte = CByte(TextBoxPlayFar.Text)
            binaryWriterHandleV.Write(PlayFar)
            '---------------------   Cam normal wide
            binaryWriterHandleV.BaseStream.Position = 17972778
            Dim LiveBroadHeight As Byte = CByte(TextBoxLiveBroadHeight.Text)
            binaryWriterHandleV.Write(LiveBroadHeight)

            binaryWriterHandleV.BaseStream.Position = 17972786
            Dim LiveBroadNear As Byte = CByte(TextBoxLiveBroadNear.Text)
            binaryWriterHandleV.Write(LiveBroadNear)

            binaryWriterHandleV.BaseStream.Position = 17972791
            Dim LiveBroadFar As Byte = CByte(TextBoxLiveBroadFar.Text)
            binaryWriterHandleV.Write(LiveBroadFar)

            binaryWriterHandleV.BaseStream.Position = 17972246
            Dim MidRangeHeight As Byte = CByte(TextBoxMidRangeHeight.Text)
            binaryWriterHandleV.Write(MidRangeHeight)

            binaryWriterHandleV.BaseStream.Position = 17972254
            Dim MidRangeNear As Byte = CByte(TextBoxMidRangeNear.Text)
            binaryWriterHandleV.Write(MidRangeNear)

            binaryWriterHandleV.BaseStream.Position = 17972259
            Dim MidRangeFar As Byte = CByte(TextBoxMidRangeFar.Text)
            binaryWriterHandleV.Write(MidRangeFar)

            binaryWriterHandleV.BaseStream.Position = 17972322
            Dim LongHeight As Byte = CByte(TextBoxLongHeight.Text)
            binaryWriterHandleV.Write(LongHeight)

            binaryWriterHandleV.BaseStream.Position = 17972330
            Dim LongNear As Byte = CByte(TextBoxLongNear.Text)
            binaryWriterHandleV.Write(LongNear)

            binaryWriterHandleV.BaseStream.Position = 17972335
            Dim LongFar As Byte = CByte(TextBoxLongFar.Text)
            binaryWriterHandleV.Write(LongFar)

            '--------------------      Pitch

            binaryWriterHandleV.BaseStream.Position = 17972498
            ' Angle bytes again sit 24 past each group's height byte, and each modulator byte is
            ' the next byte after its angle.
            Dim AnglePitch As Byte = CByte(TextBoxAnglePitch.Text)
            binaryWriterHandleV.Write(AnglePitch)
            '--------------------      Wide
            binaryWriterHandleV.BaseStream.Position = 17972422
            Dim AngleWide As Byte = CByte(TextBoxAngleWide.Text)
            binaryWriterHandleV.Write(AngleWide)
            '--------------------      Long
            binaryWriterHandleV.BaseStream.Position = 17972346
            Dim AngleLong As Byte = CByte(TextBoxAnglelLong.Text)
            binaryWriterHandleV.Write(AngleLong)
            '--------------------      Mid
            binaryWriterHandleV.BaseStream.Position = 17972270
            Dim AngleMidRange As Byte = CByte(TextBoxAngleMidRange.Text)
            binaryWriterHandleV.Write(AngleMidRange)
            '-----------------------------------   B&W
            binaryWriterHandleV.BaseStream.Position = 17972802
            Dim AngleLiveBroad As Byte = CByte(TextBoxAngleLiveBroad.Text)
            binaryWriterHandleV.Write(AngleLiveBroad)
            '-----------------------
            binaryWriterHandleV.BaseStream.Position = 17972574
            Dim AngleBlimp As Byte = CByte(TextBoxAngleBlimp.Text)
            binaryWriterHandleV.Write(AngleBlimp)
            '------------------     VerWide

            binaryWriterHandleV.BaseStream.Position = 17973182
            Dim AngleVertiWide As Byte = CByte(TextBoxAngleVertiWide.Text)
            binaryWriterHandleV.Write(AngleVertiWide)

            '------------------     Player
            binaryWriterHandleV.BaseStream.Position = 17973258
            Dim AnglePlayer As Byte = CByte(TextBoxAnglePlayer.Text)
            binaryWriterHandleV.Write(AnglePlayer)

            ' -----------------------     Pitch
            ' -----------------------------------------------   > 1:
            binaryWriterHandleV.BaseStream.Position = 17972499
            Dim ModulatorPitch As Byte = CByte(TextBoxModulatorPitch.Text)
            binaryWriterHandleV.Write(ModulatorPitch)
            '----------------------------------------------------- > 2:
            binaryWriterHandleV.BaseStream.Position = 17972423
            Dim ModulatorWide As Byte = CByte(TextBoxModulatorWide.Text)
            binaryWriterHandleV.Write(ModulatorWide)
            '------------------------------------------------------ > 3:
            binaryWriterHandleV.BaseStream.Position = 17972347
            Dim ModulatorLong As Byte = CByte(TextBoxModulatorLong.Text)
            binaryWriterHandleV.Write(ModulatorLong)
            '-------------------------------------------  > 4 : MidRange
            binaryWriterHandleV.BaseStream.Position = 17972271
            Dim ModulatorMidRange As Byte = CByte(TextBoxModulatorMidRange.Text)
            binaryWriterHandleV.Write(ModulatorMidRange)

            '----------------------     B&W
            binaryWriterHandleV.BaseStream.Position = 17972803
            Dim ModulatorLiveBroad As Byte = CByte(TextBoxModulatorLiveBroad.Text)
            binaryWriterHandleV.Write(ModulatorLiveBroad)
            '----------------------------       Blimp
            binaryWriterHandleV.BaseStream.Position = 17972575
            Dim ModulatorBlimp As Byte = CByte(TextBoxModulatorBlimp.Text)
            binaryWriterHandleV.Write(ModulatorBlimp)
            '---------------------------           VerWide
            binaryWriterHandleV.BaseStream.Position = 17973183
            Dim ModulatorVertiWide As Byte = CByte(TextBoxModulatorVertiWide.Text)
            binaryWriterHandleV.Write(ModulatorVertiWide)
            '---------------------------              Player
            binaryWriterHandleV.BaseStream.Position = 17973259
            Dim ModulatorPlayer As Byte = CByte(TextBoxModulatorPlayer.Text)
            binaryWriterHandleV.Write(ModulatorPlayer)
            '------------------------------------------------------------
            binaryWriterHandleV.BaseStream.Position = 4986959
            ' The replay bytes lie far before the camera block and are written in shot, goal, foul
            ' order. The open handler fills the matching boxes from 11840 bytes later, for example
            ' 4986959 + 11840 = 4998799 for ReplayShot.
            Dim ReplayShot As Byte = CByte(TextBoxReplayShot.Text)
            binaryWriterHandleV.Write(ReplayShot)

            binaryWriterHandleV.BaseStream.Position = 4986903
            Dim ReplayGoal As Byte = CByte(TextBoxReplayGoal.Text)
            binaryWriterHandleV.Write(ReplayGoal)

            binaryWriterHandleV.BaseStream.Position = 4986931
            Dim ReplayFoul As Byte = CByte(TextBoxReplayFoul.Text)
            binaryWriterHandleV.Write(ReplayFoul)

        Finally
            ' This runs even when a CByte above throws, so a failed conversion does not leave the
            ' file held open by this writer.
            binaryWriterHandleV.Close()
        End Try
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Lets the user pick an executable, shows its path, and reads every setting from the cracked
    ''' offsets into the text boxes. It then puts the menus into the loaded state and writes the
    ''' camera list into that same file without waiting for a save click.
    ''' </summary>
    Private Sub ToolStripOpen106Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen106Cracked.Click

        Dim openfiledialog1a As New OpenFileDialog

        ' The filter only lists .exe files, and the suggested name is just preselected, so any
        ' executable can be chosen and read at these fixed offsets.
        openfiledialog1a.Filter = "Bin-File (pes2012.exe)|*.exe"
        openfiledialog1a.FileName = "pes2012.exe"
        openfiledialog1a.Title = "Datei Öffnen"

        'Doing different things f the code daches that checks to see if the openfiledialog1.showdialog is OK
        If openfiledialog1a.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            'Text box will display the file name selected
            TextBoxPfad.Text = openfiledialog1a.FileName

            'Now we creaat a binaryreader using the fileopenf.openfile as the file to be read using the default encoding 
            Dim pes_camera_bin_data As BinaryReader = New BinaryReader(openfiledialog1a.OpenFile(), _
                                                                System.Text.Encoding.Default)
            ' OpenFile returns a read-only stream. The encoding argument has no effect on the
            ' result, because only ReadByte and ReadInt32 are called.
            Try

                ' If the file ends before an offset, ReadByte throws EndOfStreamException. The
                ' Finally then closes the reader and the menu changes and list write below are
                ' skipped, but TextBoxPfad and the boxes filled so far keep their new text.
                pes_camera_bin_data.BaseStream.Position = 17969326
                ' Assigning the Byte to Text relies on implicit conversion to a decimal string, so
                ' a byte of value 45 shows as "45", which CByte in the save handlers turns back
                ' into the same byte.
                TextBoxNormalWideHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969334
                TextBoxNormalwideNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969339
                TextBoxNormalWideFar.Text = pes_camera_bin_data.ReadByte

                '------------------------------------------------
                pes_camera_bin_data.BaseStream.Position = 17969478
                TextBoxNormalBlimpHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969486
                TextBoxNormalBlimpNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969491
                TextBoxNormalBlimpFar.Text = pes_camera_bin_data.ReadByte

                '---------------------   Pitch
                pes_camera_bin_data.BaseStream.Position = 17969402
                TextBoxPitchHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969410
                TextBoxPitchNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969415
                TextBoxPitchFar.Text = pes_camera_bin_data.ReadByte

                '---------------------   VerWide
                pes_camera_bin_data.BaseStream.Position = 17970086
                TextBoxVertWideHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17970094
                TextBoxVertWideNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17970099
                TextBoxVertWideFar.Text = pes_camera_bin_data.ReadByte

                '---------------------   Player
                pes_camera_bin_data.BaseStream.Position = 17970162
                TextBoxPlayHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17970170
                TextBoxPlayNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17970175
                TextBoxPlayFar.Text = pes_camera_bin_data.ReadByte
                '       Cam normal wide
                pes_camera_bin_data.BaseStream.Position = 17969706
                TextBoxLiveBroadHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969714
                TextBoxLiveBroadNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969719
                TextBoxLiveBroadFar.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969174
                TextBoxMidRangeHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969182
                TextBoxMidRangeNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969187
                TextBoxMidRangeFar.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969250
                TextBoxLongHeight.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969258
                TextBoxLongNear.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 17969263
                TextBoxLongFar.Text = pes_camera_bin_data.ReadByte

                '--------------------      Pitch


                pes_camera_bin_data.BaseStream.Position = 17969426
                ' Angle and modulator offsets here match the cracked save exactly, the height
                ' offset + 24 and + 25 of each group.
                TextBoxAnglePitch.Text = pes_camera_bin_data.ReadByte
                '--------------------      Wide


                pes_camera_bin_data.BaseStream.Position = 17969350
                TextBoxAngleWide.Text = pes_camera_bin_data.ReadByte
                '--------------------      Long


                pes_camera_bin_data.BaseStream.Position = 17969274
                TextBoxAnglelLong.Text = pes_camera_bin_data.ReadByte

                '--------------------      Mid

                pes_camera_bin_data.BaseStream.Position = 17969198
                TextBoxAngleMidRange.Text = pes_camera_bin_data.ReadByte
                '-----------------------------------   B&W
                pes_camera_bin_data.BaseStream.Position = 17969730
                TextBoxAngleLiveBroad.Text = pes_camera_bin_data.ReadByte
                '-----------------------
                pes_camera_bin_data.BaseStream.Position = 17969502
                TextBoxAngleBlimp.Text = pes_camera_bin_data.ReadByte
                '------------------     VerWide
                pes_camera_bin_data.BaseStream.Position = 17970110
                TextBoxAngleVertiWide.Text = pes_camera_bin_data.ReadByte

                '------------------     Player
                pes_camera_bin_data.BaseStream.Position = 17970186
                TextBoxAnglePlayer.Text = pes_camera_bin_data.ReadByte

                ' -----------------------     Pitch
                ' -----------------------------------------------   > 1:
                pes_camera_bin_data.BaseStream.Position = 17969427
                TextBoxModulatorPitch.Text = pes_camera_bin_data.ReadByte
                '----------------------------------------------------- > 2:
                pes_camera_bin_data.BaseStream.Position = 17969351
                TextBoxModulatorWide.Text = pes_camera_bin_data.ReadByte
                '------------------------------------------------------ > 3:
                pes_camera_bin_data.BaseStream.Position = 17969275
                TextBoxModulatorLong.Text = pes_camera_bin_data.ReadByte
                '-------------------------------------------  > 4 : MidRange
                pes_camera_bin_data.BaseStream.Position = 17969199
                TextBoxModulatorMidRange.Text = pes_camera_bin_data.ReadByte

                '----------------------     B&W
                pes_camera_bin_data.BaseStream.Position = 17969731
                TextBoxModulatorLiveBroad.Text = pes_camera_bin_data.ReadByte
                '----------------------------       Blimp
                pes_camera_bin_data.BaseStream.Position = 17969503
                TextBoxModulatorBlimp.Text = pes_camera_bin_data.ReadByte
                '---------------------------           VerWide
                pes_camera_bin_data.BaseStream.Position = 17970111
                TextBoxModulatorVertiWide.Text = pes_camera_bin_data.ReadByte
                '---------------------------              Player
                pes_camera_bin_data.BaseStream.Position = 17970187
                TextBoxModulatorPlayer.Text = pes_camera_bin_data.ReadByte
                '------------------------------------------------------------
                pes_camera_bin_data.BaseStream.Position = 4998799
                ' Goal is read at 4998743, foul 28 bytes later and shot 56 bytes later; the
                ' cracked save writes none of these three back.
                TextBoxReplayShot.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 4998743
                TextBoxReplayGoal.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 4998771
                TextBoxReplayFoul.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 4999277
                ' TextBoxReplayOffside is filled here, but neither save handler in this file
                ' writes it back.
                TextBoxReplayOffside.Text = pes_camera_bin_data.ReadByte

                pes_camera_bin_data.BaseStream.Position = 15673883
                ' ReadInt32 reads four bytes, 15673883 to 15673886, as a little-endian signed
                ' integer, so the box can show values above 255 or below zero; neither save
                ' handler here writes this value.
                TextBoxBlurEffect.Text = pes_camera_bin_data.ReadInt32
           
            Finally
                ' The read handle is released here, before the writer further down opens the same
                ' path for writing.
                pes_camera_bin_data.Close()
            End Try
        Else
            Exit Sub
        End If


        ' Everything from here on runs only once a file was chosen; a cancelled dialog changes
        ' nothing.
        CheckBoxEXE160cracked.Checked = True

        ' Both OpenEXE menu items are disabled and the cracked save item enabled;
        ' ToolStripOpen106Cracked itself is not changed here.
        OpenEXECrackedToolStripMenuItem.Enabled = False
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        SaveEXECrackedToolStripMenuItem.Enabled = True

        ' Save buttons for 100 through 103 are turned off, while neither 106 save button is
        ' changed, so both keep whatever state they had before opening.
        ToolStripSave100Cracked.Enabled = False
        ToolStripSave101Cracked.Enabled = False
        ToolStripSave102Cracked.Enabled = False
        ToolStripSave103Cracked.Enabled = False
        ' The camera type group and the angle control become usable only after the read above
        ' completed.
        GroupBoxCameraTye.Enabled = True
        NumericUpDownCameraAngel.Enabled = True

        ' Backup and restore become available only now, once TextBoxPfad holds the chosen path.
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True

        If CheckBoxEXE160cracked.Checked = True Then

            ' Reopens the chosen path for writing now that the reader is closed, so loading a file
            ' already changes it on disk.
            Dim binaryWriterHandleEXE160 As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try

                ' Selecting item i makes it the list's selection. The inner loop then runs once,
                ' with x equal to SelectedIndex, so each pass writes one byte.
                For i = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
                    ListBoxPES12OriginalCameras.SetSelected(i, True)

                    For x = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        ' The run starts here and is as long as the list. MidRange's height byte
                        ' at 17969174 lies 84 bytes later, so a list of more than 84 items would
                        ' reach bytes the save handlers also write.
                        Const AddresHC = 17969090
                        ' One byte per item, for example item 3 goes to 17969090 + 3 = 17969093.
                        binaryWriterHandleEXE160.BaseStream.Position = AddresHC + (x * 1)

                        ' Item text must convert to a byte under the same CByte rules as the text
                        ' boxes. A failure ends the loop, the Finally closes the writer, and the
                        ' status label below is not updated.
                        Dim CodeListPES12EXE As Byte = CByte(ListBoxPES12OriginalCameras.Text)
                        binaryWriterHandleEXE160.Write(CodeListPES12EXE)

                    Next

                Next

            Finally
                binaryWriterHandleEXE160.Close()
            End Try

        End If

        ' The status label says the file is loaded.
        lblLoadGame.Text = "pes2012 cracked EXE loaded ..."

    End Sub

End Class
End Namespace
