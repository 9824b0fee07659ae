' Reads and writes single camera bytes inside a pes2012.exe the user picks, for two executable
' layouts whose camera blocks sit 3088 bytes apart. Each Open handler asks for the file and fills
' the form's text boxes from fixed offsets. It then reopens the same path for writing and copies
' every entry of ListBoxPES12OriginalCameras into consecutive bytes, and switches menu items so
' that no second file can be opened. The path kept in TextBoxPfad is the shared state.
' ToolStripSave103Cracked_Click reopens that path and writes the text box values back at the
' offsets the 103 loader reads, so a load has to come first.
Imports System.IO
Imports System.Text


Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits Form

#Region "Game Files"

    ''' <summary>
    ''' Loads every camera value from the layout whose camera block starts 3088 bytes later than the
    ''' layout read by ToolStripOpen106Original_Click. Each field is one byte at a fixed offset, so a
    ''' file of another layout is read without any error but gives meaningless numbers.
    ''' </summary>
    Private Sub ToolStripOpen103Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen103Cracked.Click
        ' The dialog only narrows the choice with the *.exe filter and a default name. Any file
        ' can still be picked, and nothing checks its size or contents before the reads.
        Dim openFile As New OpenFileDialog()
        openFile.Filter = "Bin-File (pes2012.exe)|*.exe"
        openFile.FileName = "pes2012.exe"
        openFile.Title = "Datei Öffnen"

        Dim binReader As BinaryReader

        If openFile.ShowDialog() = DialogResult.OK Then

            ' The path is stored before reading so that the writer block further down and the save
            ' handler reopen the same file.
            TextBoxPfad.Text = openFile.FileName

            ' OpenFile opens the chosen file for reading and the reader owns that stream. Close in
            ' the Finally block releases it before the same path is reopened for writing further
            ' down.
            binReader = New BinaryReader(openFile.OpenFile(), Encoding.Default)
            Try

                ' Every camera record has Height at its base offset, Near at base+8, Far at
                ' base+13, Angle at base+24 and Modulator at base+25. For the wide camera these
                ' are 17975486, 17975494, 17975499, 17975510 and 17975511.
                binReader.BaseStream.Position = 17975486




                ' ReadByte returns 0 to 255, and the implicit conversion puts its decimal text
                ' into the box, so a byte of 200 shows as "200". If the file ends before an
                ' offset, ReadByte throws EndOfStreamException. The boxes filled so far keep their
                ' new values, and the rest of the handler is skipped.
                TextBoxNormalWideHeight.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975494


                TextBoxNormalwideNear.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975499
                TextBoxNormalWideFar.Text = binReader.ReadByte()

                ' Records lie on a 76-byte grid: mid range 17975334, long 17975410, wide 17975486,
                ' pitch 17975562, blimp 17975638. Live broadcast is three steps past blimp
                ' (17975866), vertical wide five steps further (17976246), and player one more
                ' (17976322).
                binReader.BaseStream.Position = 17975638
                TextBoxNormalBlimpHeight.Text = binReader.ReadByte()


                binReader.BaseStream.Position = 17975646
                TextBoxNormalBlimpNear.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975651
                TextBoxNormalBlimpFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975562
                TextBoxPitchHeight.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975570
                TextBoxPitchNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975575
                TextBoxPitchFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17976246
                TextBoxVertWideHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976254
                TextBoxVertWideNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976259
                TextBoxVertWideFar.Text = binReader.ReadByte()


                binReader.BaseStream.Position = 17976322
                TextBoxPlayHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976330
                TextBoxPlayNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976335
                TextBoxPlayFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975866
                TextBoxLiveBroadHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975874
                TextBoxLiveBroadNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975879
                TextBoxLiveBroadFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975334
                TextBoxMidRangeHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975342
                TextBoxMidRangeNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975347
                TextBoxMidRangeFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17975410
                TextBoxLongHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975418
                TextBoxLongNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975423
                TextBoxLongFar.Text = binReader.ReadByte()

                'Angels
                binReader.BaseStream.Position = 17975586
                ' Angle bytes are read at base+24 of each record, for example 17975562 + 24 =
                ' 17975586 for pitch. The order of these reads does not matter, because each one
                ' seeks first.
                TextBoxAnglePitch.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975510
                TextBoxAngleWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975434
                TextBoxAnglelLong.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975358
                TextBoxAngleMidRange.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975890
                TextBoxAngleLiveBroad.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975662
                TextBoxAngleBlimp.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976270
                TextBoxAngleVertiWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976346
                TextBoxAnglePlayer.Text = binReader.ReadByte()

                'Modulators
                binReader.BaseStream.Position = 17975587
                ' Each modulator is the byte right after its camera's angle (base+25), so pitch's
                ' angle is at 17975586 and its modulator at 17975587.
                TextBoxModulatorPitch.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975511
                TextBoxModulatorWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975435
                TextBoxModulatorLong.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975359
                TextBoxModulatorMidRange.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975891
                TextBoxModulatorLiveBroad.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17975663
                TextBoxModulatorBlimp.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976271
                TextBoxModulatorVertiWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17976347
                TextBoxModulatorPlayer.Text = binReader.ReadByte()

                'ReplayCam
                binReader.BaseStream.Position = 5004959
                ' Replay bytes lie far outside the camera block and do not share its 3088-byte
                ' shift. Shot, goal and foul sit 18000 bytes later than in the 106 layout (5004959
                ' against 4986959), while offside sits 3072 bytes earlier (5005437 against
                ' 5008509). Each offset therefore has to be kept per layout rather than derived.
                TextBoxReplayShot.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 5004903
                TextBoxReplayGoal.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 5004931
                TextBoxReplayFoul.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 5005437
                TextBoxReplayOffside.Text = binReader.ReadByte()

                'BlurEffec
                binReader.BaseStream.Position = 15680043
                ' ReadInt32 reads four bytes little-endian as a signed value, so the box can show
                ' a negative number, and four bytes must remain after the offset. This offset is
                ' 3072 bytes before the 15683115 used by the 106 loader.
                TextBoxBlurEffect.Text = binReader.ReadInt32()

            Finally
                ' Runs even when a read throws, so the file handle is released before the
                ' exception leaves the handler.
                binReader.Close()
            End Try


        Else
            ' A cancelled dialog returns before any control changes, so the previously shown path
            ' and values stay as they were.
            Exit Sub
        End If

        ' Marks which layout is loaded. Because it is set just here, the If block below runs after
        ' every successful load.
        CheckBoxEXE130cracked.Checked = True


        'Buttons
        OpenEXECrackedToolStripMenuItem.Enabled = False
        ' Both Open items are switched off, so a second file cannot be loaded in the same session.
        ' The save items for the 100–102 layouts are switched off as well.
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        SaveEXECrackedToolStripMenuItem.Enabled = True
        ToolStripSave100Cracked.Enabled = False
        ToolStripSave101Cracked.Enabled = False
        ToolStripSave102Cracked.Enabled = False

        ' Camera controls become usable only after a successful load. Unlike the 106 loader,
        ' GroupBoxReplay is left in whatever state it had.
        GroupBoxCameraTye.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True

        If (CheckBoxEXE130cracked.Checked) Then

            ' FileMode.Open requires the file to exist and does not truncate it, so only the bytes
            ' written below change.
            Dim binary_Writer As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try

                ' Item v goes to byte 17975250 + v, so item 0 lands at 17975250 and item 3 at
                ' 17975253. This base is 3088 past the 17972162 used by the 106 loader, the same
                ' shift as the camera block.
                For v As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
                    ' Selecting item v makes it the list's SelectedIndex and Text when the list
                    ' box allows one selection at a time. The inner loop relies on that.
                    ListBoxPES12OriginalCameras.SetSelected(v, True)
                    ' Start and end are the same index, so the body runs exactly once for each v.
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex
                        binary_Writer.BaseStream.Position = 17975250 + k * 1
                        ' CByte accepts numeric text from 0 to 255. Other text throws, the Finally
                        ' closes the writer, and bytes written for earlier items stay in the file.
                        Dim u As Byte = CByte(ListBoxPES12OriginalCameras.Text)
                        binary_Writer.Write(u)
                    Next
                Next

            Finally
                ' Closing flushes the writer and releases the file, so a later save can open it
                ' again.
                binary_Writer.Close()
            End Try
        End If

        ' Reached only when both the reads and the list writes finished without an exception.
        lblLoadGame.Text = "pes2012 cracked EXE loaded ..."

    End Sub

#End Region

#Region "Save File"

    ''' <summary>
    ''' Writes the form's camera values back into the file at TextBoxPfad, at the same offsets
    ''' ToolStripOpen103Cracked_Click reads, so that loader has to supply the path first. It writes
    ''' 40 bytes: eight cameras times Height, Near, Far, Angle and Modulator. The replay and blur
    ''' bytes in the file are left as they are.
    ''' </summary>
    Private Sub ToolStripSave103Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave103Cracked.Click

        ' File.Open with FileMode.Open needs an existing file and keeps its length, so every byte
        ' outside the 40 target offsets is unchanged.
        Dim binary_Writer As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
        Try

            binary_Writer.BaseStream.Position = 17975486
            ' Each value is converted just before its write. Text like "300" throws
            ' OverflowException after the earlier fields were already written, leaving the file
            ' partly updated and skipping the confirmation message.
            Dim NormalWideHeight As Byte = CByte(TextBoxNormalWideHeight.Text)
            binary_Writer.Write(NormalWideHeight)

            binary_Writer.BaseStream.Position = 17975494
            Dim NormalWideNear As Byte = CByte(TextBoxNormalwideNear.Text)
            binary_Writer.Write(NormalWideNear)

            binary_Writer.BaseStream.Position = 17975499
            Dim NormalWideFar As Byte = CByte(TextBoxNormalWideFar.Text)
            binary_Writer.Write(NormalWideFar)

            binary_Writer.BaseStream.Position = 17975638
            Dim NormalBlimpHeight As Byte = CByte(TextBoxNormalBlimpHeight.Text)
            binary_Writer.Write(NormalBlimpHeight)

            binary_Writer.BaseStream.Position = 17975646
            Dim NormalBlimpNear As Byte = CByte(TextBoxNormalBlimpNear.Text)
            binary_Writer.Write(NormalBlimpNear)

            binary_Writer.BaseStream.Position = 17975651
            Dim NormalBlimpFar As Byte = CByte(TextBoxNormalBlimpFar.Text)
            binary_Writer.Write(NormalBlimpFar)

            binary_Writer.BaseStream.Position = 17975562
            Dim PitchHeight As Byte = CByte(TextBoxPitchHeight.Text)
            binary_Writer.Write(PitchHeight)

            binary_Writer.BaseStream.Position = 17975570
            Dim PitchNear As Byte = CByte(TextBoxPitchNear.Text)
            binary_Writer.Write(PitchNear)

            binary_Writer.BaseStream.Position = 17975575
            Dim PitchFar As Byte = CByte(TextBoxPitchFar.Text)
            binary_Writer.Write(PitchFar)

            ' The vertical wide record is five 76-byte steps past live broadcast, matching the
            ' loader's 17976246, 17976254 and 17976259.
            binary_Writer.BaseStream.Position = 17976246
            Dim VertWideHeight As Byte = CByte(TextBoxVertWideHeight.Text)
            binary_Writer.Write(VertWideHeight)

            binary_Writer.BaseStream.Position = 17976254
            Dim VertWideNear As Byte = CByte(TextBoxVertWideNear.Text)
            binary_Writer.Write(VertWideNear)

            binary_Writer.BaseStream.Position = 17976259
            Dim VertWideFar As Byte = CByte(TextBoxVertWideFar.Text)
            binary_Writer.Write(VertWideFar)

            binary_Writer.BaseStream.Position = 17976322
            Dim PlayHeight As Byte = CByte(TextBoxPlayHeight.Text)
            binary_Writer.Write(PlayHeight)

            binary_Writer.BaseStream.Position = 17976330
            Dim PlayNear As Byte = CByte(TextBoxPlayNear.Text)
            binary_Writer.Write(PlayNear)

            binary_Writer.BaseStream.Position = 17976335
            Dim PlayFar As Byte = CByte(TextBoxPlayFar.Text)
            binary_Writer.Write(PlayFar)

            binary_Writer.BaseStream.Position = 17975866
            Dim LiveBroadHeight As Byte = CByte(TextBoxLiveBroadHeight.Text)
            binary_Writer.Write(LiveBroadHeight)

            binary_Writer.BaseStream.Position = 17975874
            Dim LiveBroadNear As Byte = CByte(TextBoxLiveBroadNear.Text)
            binary_Writer.Write(LiveBroadNear)

            binary_Writer.BaseStream.Position = 17975879
            Dim LiveBroadFar As Byte = CByte(TextBoxLiveBroadFar.Text)
            binary_Writer.Write(LiveBroadFar)

            ' Mid range is the lowest record in the block; long, wide, pitch and blimp follow at
            ' 76-byte steps.
            binary_Writer.BaseStream.Position = 17975334
            Dim MidRangeHeight As Byte = CByte(TextBoxMidRangeHeight.Text)
            binary_Writer.Write(MidRangeHeight)

            binary_Writer.BaseStream.Position = 17975342
            Dim MidRangNear As Byte = CByte(TextBoxMidRangeNear.Text)
            binary_Writer.Write(MidRangNear)

            binary_Writer.BaseStream.Position = 17975347
            Dim MidRangFar As Byte = CByte(TextBoxMidRangeFar.Text)
            binary_Writer.Write(MidRangFar)

            binary_Writer.BaseStream.Position = 17975410
            Dim LongHeight As Byte = CByte(TextBoxLongHeight.Text)
            binary_Writer.Write(LongHeight)

            binary_Writer.BaseStream.Position = 17975418
            Dim LongNear As Byte = CByte(TextBoxLongNear.Text)
            binary_Writer.Write(LongNear)

            binary_Writer.BaseStream.Position = 17975423
            Dim LongFar As Byte = CByte(TextBoxLongFar.Text)
            binary_Writer.Write(LongFar)

            'Angels
            binary_Writer.BaseStream.Position = 17975586
            ' Angles go to base+24 of each record, the same offsets the 103 loader reads them
            ' from.
            Dim AnglePitch As Byte = CByte(TextBoxAnglePitch.Text)
            binary_Writer.Write(AnglePitch)

            binary_Writer.BaseStream.Position = 17975510
            Dim AngleWide As Byte = CByte(TextBoxAngleWide.Text)
            binary_Writer.Write(AngleWide)

            binary_Writer.BaseStream.Position = 17975434
            Dim AnglelLong As Byte = CByte(TextBoxAnglelLong.Text)
            binary_Writer.Write(AnglelLong)

            binary_Writer.BaseStream.Position = 17975358
            Dim AngleMidRange As Byte = CByte(TextBoxAngleMidRange.Text)
            binary_Writer.Write(AngleMidRange)

            binary_Writer.BaseStream.Position = 17975890
            Dim AngleLiveBroad As Byte = CByte(TextBoxAngleLiveBroad.Text)
            binary_Writer.Write(AngleLiveBroad)

            binary_Writer.BaseStream.Position = 17975662
            Dim AngleBlimp As Byte = CByte(TextBoxAngleBlimp.Text)
            binary_Writer.Write(AngleBlimp)

            binary_Writer.BaseStream.Position = 17976270
            Dim AngleVertiWide As Byte = CByte(TextBoxAngleVertiWide.Text)
            binary_Writer.Write(AngleVertiWide)

            binary_Writer.BaseStream.Position = 17976346
            Dim AnglePlayer As Byte = CByte(TextBoxAnglePlayer.Text)
            binary_Writer.Write(AnglePlayer)

            'Modulators

            binary_Writer.BaseStream.Position = 17975587
            ' Modulators go one byte after each angle (base+25).
            Dim ModulatorPitch As Byte = CByte(TextBoxModulatorPitch.Text)
            binary_Writer.Write(ModulatorPitch)

            binary_Writer.BaseStream.Position = 17975511
            Dim ModulatorWide As Byte = CByte(TextBoxModulatorWide.Text)
            binary_Writer.Write(ModulatorWide)

            binary_Writer.BaseStream.Position = 17975435
            Dim ModulatorLong As Byte = CByte(TextBoxModulatorLong.Text)
            binary_Writer.Write(ModulatorLong)


            binary_Writer.BaseStream.Position = 17975359
            Dim ModulatorMidRange As Byte = CByte(TextBoxModulatorMidRange.Text)
            binary_Writer.Write(ModulatorMidRange)


            binary_Writer.BaseStream.Position = 17975891
            Dim ModulatorLiveBroad As Byte = CByte(TextBoxModulatorLiveBroad.Text)
            binary_Writer.Write(ModulatorLiveBroad)

            binary_Writer.BaseStream.Position = 17975663
            Dim ModulatorBlimp As Byte = CByte(TextBoxModulatorBlimp.Text)
            binary_Writer.Write(ModulatorBlimp)

            binary_Writer.BaseStream.Position = 17976271
            Dim ModulatorVertiWide As Byte = CByte(TextBoxModulatorVertiWide.Text)
            binary_Writer.Write(ModulatorVertiWide)

            binary_Writer.BaseStream.Position = 17976347
            Dim ModulatorPlayer As Byte = CByte(TextBoxModulatorPlayer.Text)
            binary_Writer.Write(ModulatorPlayer)

        Finally
            ' Releases the file even when a conversion failed partway through the writes.
            binary_Writer.Close()
        End Try

        ' Shown only when all 40 conversions and writes succeeded.
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)
    End Sub

#End Region

#Region "pes 2012 original"


    ''' <summary>
    ''' Loads the same fields as ToolStripOpen103Cracked_Click from the layout whose camera block
    ''' starts 3088 bytes earlier, for example wide height at 17972398 instead of 17975486. It then
    ''' writes the camera list from 17972162 and sets the controls for this layout.
    ''' </summary>
    Private Sub ToolStripOpen106Original_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen106Original.Click
        Dim openFile As New OpenFileDialog()
        openFile.Filter = "Bin-File (pes2012.exe)|*.exe"
        openFile.FileName = "pes2012.exe"
        openFile.Title = "Datei Öffnen"

        Dim binReader As BinaryReader

        If openFile.ShowDialog() = DialogResult.OK Then

            TextBoxPfad.Text = openFile.FileName

            binReader = New BinaryReader(openFile.OpenFile(), Encoding.Default)
            Try

                ' Same record pattern as the other loader: Height at base, Near +8, Far +13, Angle
                ' +24, Modulator +25. Mid range 17972246, long 17972322, wide 17972398, pitch
                ' 17972474 and blimp 17972550 step by 76 bytes.
                binReader.BaseStream.Position = 17972398




                ' As in the other loader, a file shorter than these offsets throws
                ' EndOfStreamException, leaving earlier boxes already changed.
                TextBoxNormalWideHeight.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972406


                TextBoxNormalwideNear.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972411
                TextBoxNormalWideFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972550
                TextBoxNormalBlimpHeight.Text = binReader.ReadByte()


                binReader.BaseStream.Position = 17972558
                TextBoxNormalBlimpNear.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972563
                TextBoxNormalBlimpFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972474
                TextBoxPitchHeight.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972482
                TextBoxPitchNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972487
                TextBoxPitchFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17973158
                TextBoxVertWideHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973166
                TextBoxVertWideNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973171
                TextBoxVertWideFar.Text = binReader.ReadByte()


                binReader.BaseStream.Position = 17973234
                TextBoxPlayHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973242
                TextBoxPlayNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973247
                TextBoxPlayFar.Text = binReader.ReadByte()

                ' Live broadcast (17972778) is three 76-byte steps past blimp. Vertical wide
                ' (17973158) and player (17973234) follow five steps and one step further on.
                binReader.BaseStream.Position = 17972778
                TextBoxLiveBroadHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972786
                TextBoxLiveBroadNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972791
                TextBoxLiveBroadFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972246
                TextBoxMidRangeHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972254
                TextBoxMidRangeNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972259
                TextBoxMidRangeFar.Text = binReader.ReadByte()

                binReader.BaseStream.Position = 17972322
                TextBoxLongHeight.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972330
                TextBoxLongNear.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972335
                TextBoxLongFar.Text = binReader.ReadByte()

                'Angels
                binReader.BaseStream.Position = 17972498
                ' Angle and modulator offsets are each camera's base +24 and +25, for example
                ' pitch 17972474 gives 17972498 and 17972499.
                TextBoxAnglePitch.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972422
                TextBoxAngleWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972346
                TextBoxAnglelLong.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972270
                TextBoxAngleMidRange.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972802
                TextBoxAngleLiveBroad.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972574
                TextBoxAngleBlimp.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973182
                TextBoxAngleVertiWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973258
                TextBoxAnglePlayer.Text = binReader.ReadByte()

                'Modulators
                binReader.BaseStream.Position = 17972499
                TextBoxModulatorPitch.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972423
                TextBoxModulatorWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972347
                TextBoxModulatorLong.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972271
                TextBoxModulatorMidRange.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972803
                TextBoxModulatorLiveBroad.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17972575
                TextBoxModulatorBlimp.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973183
                TextBoxModulatorVertiWide.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 17973259
                TextBoxModulatorPlayer.Text = binReader.ReadByte()

                'ReplayCam
                binReader.BaseStream.Position = 4986959
                ' Shot, goal and foul are 18000 bytes before the 103 layout's offsets, while
                ' offside (5008509) is 3072 bytes after that layout's 5005437.
                TextBoxReplayShot.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 4986903
                TextBoxReplayGoal.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 4986931
                TextBoxReplayFoul.Text = binReader.ReadByte()
                binReader.BaseStream.Position = 5008509
                TextBoxReplayOffside.Text = binReader.ReadByte()

                'BlurEffec
                binReader.BaseStream.Position = 15683115
                ' Four-byte little-endian signed read, 3072 bytes after the 103 layout's 15680043.
                TextBoxBlurEffect.Text = binReader.ReadInt32()

            Finally
                binReader.Close()
            End Try


        Else
            Exit Sub
        End If

        ' Marks this layout as loaded. Set right before the If below, so that block runs after
        ' every successful load.
        CheckBoxEXE160org.Checked = True

        'Buttons
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        OpenEXECrackedToolStripMenuItem.Enabled = False
        SaveEXEOriginalToolStripMenuItem.Enabled = True
        ToolStripSave100Org.Enabled = False
        ToolStripSave101Org.Enabled = False
        ToolStripSave102Org.Enabled = False
        ' Both Open items and the save items for the org 100–103 layouts are switched off, leaving
        ' SaveEXEOriginalToolStripMenuItem as the save path.
        ToolStripSave103Org.Enabled = False

        GroupBoxCameraTye.Enabled = True
        ' This loader also enables the replay group, which the 103 loader leaves alone.
        GroupBoxReplay.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True

        If (CheckBoxEXE160org.Checked) Then

            ' Reopens the path just read. The reader was closed in the Finally above, so the file
            ' is free to open for writing.
            Dim binary_Writer As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try

                For v As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
                    ListBoxPES12OriginalCameras.SetSelected(v, True)
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex
                        ' Item v lands at 17972162 + v, so item 0 goes to 17972162 and item 5 to
                        ' 17972167. The inner loop runs once per v, as in the other loader.
                        binary_Writer.BaseStream.Position = 17972162 + k * 1
                        ' Non-numeric text or values above 255 throw here. The Finally still
                        ' closes the writer, and earlier items stay written.
                        Dim u As Byte = CByte(ListBoxPES12OriginalCameras.Text)
                        binary_Writer.Write(u)
                    Next
                Next

            Finally
                binary_Writer.Close()
            End Try
        End If

        ' Set only after the list writes succeeded, so the label reflects a fully finished load.
        lblLoadGame.Text = "pes2012 EXE loaded ..."

    End Sub
 

#End Region


End Class
End Namespace
