' Reads camera and replay settings from a chosen pes2012.exe into the form's text boxes and writes
' them back, each value one byte at a fixed file offset. Both open handlers follow one sequence
' with different offset tables. They store the path in TextBoxPfad, read every value, close the
' reader, then reopen the file for writing and copy the items of ListBoxPES12OriginalCameras into
' a byte run. The save handler converts each text box back to a Byte and writes it at its own
' offset table, using the stored path. The TextChanged handlers mirror the angle or modulator of
' the camera type named in ComboBoxCamera into the shared NumericUpDown controls, so they also
' fire while a file is being loaded.
Imports System.IO
Imports System.IO.BinaryReader
Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the Pitch Side angle into the shared control only when the combo text matches this
    ''' string exactly.
    ''' </summary>
    Private Sub TextBoxAnglePitch_TextChanged(sender As Object, e As EventArgs) Handles TextBoxAnglePitch.TextChanged
        If ComboBoxCamera.Text = "Camera Type: Pitch Side" Then
            NumericUpDownCameraAngel.Text = TextBoxAnglePitch.Text
        End If

    End Sub

    ''' <summary>
    ''' Like the Pitch Side angle handler, this copies the Wide modulator into the shared control
    ''' only while ComboBoxCamera shows exactly this text. Assignments made by the open handlers
    ''' also raise this event, so loading a file can update the shared control.
    ''' </summary>
    Private Sub TextBoxModulatorWide_TextChanged(sender As Object, e As EventArgs) Handles TextBoxModulatorWide.TextChanged
        If ComboBoxCamera.Text = "Camera Type: Wide" Then
            NumericUpDownCameraModulator.Text = TextBoxModulatorWide.Text
        End If
    End Sub

    ''' <summary>
    ''' The Blimp modulator is mirrored the same way; a combo text worded or cased differently
    ''' leaves the shared control unchanged.
    ''' </summary>
    Private Sub TextBoxModulatorBlimp_TextChanged(sender As Object, e As EventArgs) Handles TextBoxModulatorBlimp.TextChanged
        If ComboBoxCamera.Text = "Camera Type: Blimp" Then
            NumericUpDownCameraModulator.Text = TextBoxModulatorBlimp.Text
        End If
    End Sub

    ''' <summary>
    ''' Pitch Side is mirrored by two handlers, this one for the modulator and the angle handler
    ''' above, so both shared controls follow the Pitch Side boxes.
    ''' </summary>
    Private Sub TextBoxModulatorPitch_TextChanged(sender As Object, e As EventArgs) Handles TextBoxModulatorPitch.TextChanged
        If ComboBoxCamera.Text = "Camera Type: Pitch Side" Then
            NumericUpDownCameraModulator.Text = TextBoxModulatorPitch.Text
        End If
    End Sub

    ''' <summary>
    ''' Writes every camera and replay text box back into the file named in TextBoxPfad, which an
    ''' open handler fills in. Each field is a seek followed by one Byte write, so the order of the
    ''' writes does not matter and only the listed bytes change.
    ''' </summary>
    Private Sub ToolStripSave101Org_Click(sender As Object, e As EventArgs) Handles ToolStripSave101Org.Click
        ' FileMode.Open requires the file to exist. The writer is created outside the Try, so if
        ' opening fails there is nothing to close and the exception leaves the handler before any
        ' byte is written.
        Dim bW = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
        Try
            ' Each camera block follows one layout relative to its height offset: near at +8, far
            ' at +13, angle at +24 and modulator at +25. For this block that gives 17959070,
            ' 17959078, 17959083, and further down 17959094 and 17959095.
            bW.BaseStream.Position = 17959070
            ' The String-to-Byte assignment converts the text as CByte would, so "200" gives 200.
            ' Text that is not numeric or lies outside 0 to 255 throws, and bytes written before
            ' that point still reach the file because the Finally closes and flushes the writer.
            Dim NormalWideHeight As Byte = TextBoxNormalWideHeight.Text
            bW.Write(NormalWideHeight)
            bW.BaseStream.Position = 17959078
            Dim NormalWideNear As Byte = TextBoxNormalwideNear.Text
            bW.Write(NormalWideNear)
            bW.BaseStream.Position = 17959083
            Dim NormalWideFar As Byte = TextBoxNormalWideFar.Text
            bW.Write(NormalWideFar)

            bW.BaseStream.Position = 17959222
            Dim NormalBlimpHeight As Byte = TextBoxNormalBlimpHeight.Text
            bW.Write(NormalBlimpHeight)
            bW.BaseStream.Position = 17959230
            Dim NormalBlimpNear As Byte = TextBoxNormalBlimpNear.Text
            bW.Write(NormalBlimpNear)
            bW.BaseStream.Position = 17959235
            Dim NormalBlimpFar As Byte = TextBoxNormalBlimpFar.Text
            bW.Write(NormalBlimpFar)

            bW.BaseStream.Position = 17959146
            Dim PitchHeight As Byte = TextBoxPitchHeight.Text
            bW.Write(PitchHeight)
            bW.BaseStream.Position = 17959154
            Dim PitchNear As Byte = TextBoxPitchNear.Text
            bW.Write(PitchNear)
            bW.BaseStream.Position = 17959159
            Dim PitchFar As Byte = TextBoxPitchFar.Text
            bW.Write(PitchFar)

            bW.BaseStream.Position = 17959830
            Dim VertWideHeight As Byte = TextBoxVertWideHeight.Text
            bW.Write(VertWideHeight)
            bW.BaseStream.Position = 17959838
            Dim VertWideNear As Byte = TextBoxVertWideNear.Text
            bW.Write(VertWideNear)
            bW.BaseStream.Position = 17959843
            Dim VertWideFar As Byte = TextBoxVertWideFar.Text
            bW.Write(VertWideFar)

            bW.BaseStream.Position = 17959906
            Dim PlayHeight As Byte = TextBoxPlayHeight.Text
            bW.Write(PlayHeight)
            bW.BaseStream.Position = 17959914
            Dim PlayNear As Byte = TextBoxPlayNear.Text
            bW.Write(PlayNear)
            bW.BaseStream.Position = 17959919
            Dim PlayFar As Byte = TextBoxPlayFar.Text
            bW.Write(PlayFar)

            bW.BaseStream.Position = 17959450
            Dim LiveBroadHeight As Byte = TextBoxLiveBroadHeight.Text
            bW.Write(LiveBroadHeight)
            bW.BaseStream.Position = 17959458
            Dim LiveBroadNear As Byte = TextBoxLiveBroadNear.Text
            bW.Write(LiveBroadNear)
            bW.BaseStream.Position = 17959463
            Dim LiveBroadFar As Byte = TextBoxLiveBroadFar.Text
            bW.Write(LiveBroadFar)

            bW.BaseStream.Position = 17958918
            Dim MidRangeHeight As Byte = TextBoxMidRangeHeight.Text
            bW.Write(MidRangeHeight)
            bW.BaseStream.Position = 17958926
            Dim MidRangeNear As Byte = TextBoxMidRangeNear.Text
            bW.Write(MidRangeNear)
            bW.BaseStream.Position = 17958931
            Dim MidRangeFar As Byte = TextBoxMidRangeFar.Text
            bW.Write(MidRangeFar)

            bW.BaseStream.Position = 17958994
            Dim LongHeight As Byte = TextBoxLongHeight.Text
            bW.Write(LongHeight)
            bW.BaseStream.Position = 17959002
            Dim LongNear As Byte = TextBoxLongNear.Text
            bW.Write(LongNear)
            bW.BaseStream.Position = 17959007
            Dim LongFar As Byte = TextBoxLongFar.Text
            bW.Write(LongFar)

            ' Angle and modulator bytes are grouped by kind here rather than by camera. Each sits
            ' at its camera's height offset +24 and +25; for example, Pitch at 17959146 gives
            ' 17959170 and 17959171.
            bW.BaseStream.Position = 17959170
            Dim AnglePitch As Byte = TextBoxAnglePitch.Text
            bW.Write(AnglePitch)
            bW.BaseStream.Position = 17959094
            Dim AngleWide As Byte = TextBoxAngleWide.Text
            bW.Write(AngleWide)
            bW.BaseStream.Position = 17959018
            Dim AngleLong As Byte = TextBoxAnglelLong.Text
            bW.Write(AngleLong)
            bW.BaseStream.Position = 17958942
            Dim AngleMidRange As Byte = TextBoxAngleMidRange.Text
            bW.Write(AngleMidRange)

            bW.BaseStream.Position = 17959474
            Dim AngleLiveBroad As Byte = TextBoxAngleLiveBroad.Text
            bW.Write(AngleLiveBroad)
            bW.BaseStream.Position = 17959246
            Dim AngleBlimp As Byte = TextBoxAngleBlimp.Text
            bW.Write(AngleBlimp)

            bW.BaseStream.Position = 17959854
            Dim AngleVertiWide As Byte = TextBoxAngleVertiWide.Text
            bW.Write(AngleVertiWide)
            bW.BaseStream.Position = 17959930
            Dim AnglePlayer As Byte = TextBoxAnglePlayer.Text
            bW.Write(AnglePlayer)

            bW.BaseStream.Position = 17959171
            Dim ModulatorPitch As Byte = TextBoxModulatorPitch.Text
            bW.Write(ModulatorPitch)
            bW.BaseStream.Position = 17959095
            Dim ModulatorWide As Byte = TextBoxModulatorWide.Text
            bW.Write(ModulatorWide)
            bW.BaseStream.Position = 17959019
            Dim ModulatorLong As Byte = TextBoxModulatorLong.Text
            bW.Write(ModulatorLong)
            bW.BaseStream.Position = 17958943
            Dim ModulatorMidRange As Byte = TextBoxModulatorMidRange.Text
            bW.Write(ModulatorMidRange)

            bW.BaseStream.Position = 17959475
            Dim ModulatorLiveBroad As Byte = TextBoxModulatorLiveBroad.Text
            bW.Write(ModulatorLiveBroad)
            bW.BaseStream.Position = 17959247
            Dim ModulatorBlimp As Byte = TextBoxModulatorBlimp.Text
            bW.Write(ModulatorBlimp)

            bW.BaseStream.Position = 17959855
            Dim ModulatorVertiWide As Byte = TextBoxModulatorVertiWide.Text
            bW.Write(ModulatorVertiWide)
            bW.BaseStream.Position = 17959931
            Dim ModulatorPlayer As Byte = TextBoxModulatorPlayer.Text
            bW.Write(ModulatorPlayer)

            ' The replay bytes use the same offsets that the cracked-exe open handler reads from,
            ' not those of the original-exe open handler.
            bW.BaseStream.Position = 4988543
            Dim ReplayShot As Byte = TextBoxReplayShot.Text
            bW.Write(ReplayShot)
            bW.BaseStream.Position = 4988487
            Dim ReplayGoal As Byte = TextBoxReplayGoal.Text
            bW.Write(ReplayGoal)
            bW.BaseStream.Position = 4988515
            Dim ReplayFoul As Byte = TextBoxReplayFoul.Text
            bW.Write(ReplayFoul)
            ' This seek belongs to the offside byte that is converted and written just below.
            bW.BaseStream.Position = 4989021

            Dim ReplayOffside As Byte = TextBoxReplayOffside.Text
            bW.Write(ReplayOffside)

        Finally
            ' Releases the file, also when a conversion above throws. The message below is reached
            ' only if every conversion and write succeeded, so it confirms a full save.
            bW.Close()
        End Try
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)
    End Sub
    ''' <summary>
    ''' Lets the user pick the executable, stores its path for the save handler and reads every
    ''' camera, replay and blur value into the text boxes. It then unlocks the editing controls and
    ''' writes the camera list into the same file.
    ''' </summary>
    Private Sub ToolStripOpen100Original_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen100Original.Click
        Dim ofd As New OpenFileDialog()
        ' Only .exe files are listed and pes2012.exe is suggested, but whatever file is chosen is
        ' read at these fixed offsets without a size or content check.
        ofd.Filter = "Bin-File (pes2012.exe)|*.exe"
        ofd.FileName = "pes2012.exe"
        ofd.Title = "Datei " & ChrW(214) & "ffnen"

        ' Cancelling the dialog returns at once and leaves every control and the stored path
        ' unchanged.
        If ofd.ShowDialog() = DialogResult.OK Then
            TextBoxPfad.Text = ofd.FileName
            ' OpenFile returns a read-only stream on the chosen file. The encoding affects only
            ' character reads, and every read here is ReadByte or ReadInt32.
            Dim Brr As BinaryReader = New BinaryReader(ofd.OpenFile(), System.Text.Encoding.Default)
            Try

                ' Offsets use the same per-block layout as the save handler (near +8, far +13,
                ' angle +24, modulator +25), here from base 17893462. Each ReadByte result is
                ' assigned to a Text property, so a byte of 37 appears as "37". A position past
                ' the end of the file throws EndOfStreamException, and the Finally still closes
                ' the reader.
                Brr.BaseStream.Position = 17893462   '1. Value Object = Normal / Vision{normal, runner} / (Wide Normal) 
                TextBoxNormalWideHeight.Text = Brr.ReadByte()  'Normalwide height*
                Brr.BaseStream.Position = 17893470
                TextBoxNormalwideNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893475
                TextBoxNormalWideFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893614   '(Wide Blimp, Overhead (4th View))runner?, blimp?
                TextBoxNormalBlimpHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893622
                TextBoxNormalBlimpNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893627
                TextBoxNormalBlimpFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893538  '(Player View, Side Fly) Vision?, runner ?, side fly ?
                TextBoxPitchHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893546
                TextBoxPitchNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893551
                TextBoxPitchFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17894222   '(Wide FIFA Style)
                TextBoxVertWideHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17894230
                TextBoxVertWideNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17894235
                TextBoxVertWideFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17894298   '(Player view (Free))
                TextBoxPlayHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17894306
                TextBoxPlayNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17894311
                TextBoxPlayFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893842   '(Pitch side Bird House)
                TextBoxLiveBroadHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893850
                TextBoxLiveBroadNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893855
                TextBoxLiveBroadFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893310    '(Overhead)
                TextBoxMidRangeHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893318
                TextBoxMidRangeNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893323
                TextBoxMidRangeFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893386   'Cross Bar?, near net Girl view?, player synchro?
                TextBoxLongHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893394
                TextBoxLongNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893399
                TextBoxLongFar.Text = Brr.ReadByte()

                ' Filling these boxes raises the TextChanged handlers above. If ComboBoxCamera
                ' already names Pitch Side, Wide or Blimp, the shared NumericUpDown controls pick
                ' up the loaded angle or modulator.
                Brr.BaseStream.Position = 17893562 'camera angle and modulator
                TextBoxAnglePitch.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893486
                TextBoxAngleWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893410
                TextBoxAnglelLong.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893334
                TextBoxAngleMidRange.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893866
                TextBoxAngleLiveBroad.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893638
                TextBoxAngleBlimp.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17894246
                TextBoxAngleVertiWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17894322
                TextBoxAnglePlayer.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893563
                TextBoxModulatorPitch.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893487
                TextBoxModulatorWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893411
                TextBoxModulatorLong.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893335
                TextBoxModulatorMidRange.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17893867
                TextBoxModulatorLiveBroad.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17893639
                TextBoxModulatorBlimp.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17894247
                TextBoxModulatorVertiWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17894323
                TextBoxModulatorPlayer.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 4981727 'replayshot 4981671 goal 4981699'foul
                TextBoxReplayShot.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 4981671
                TextBoxReplayGoal.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 4981699
                TextBoxReplayFoul.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 4982205
                TextBoxReplayOffside.Text = Brr.ReadByte()

                ' ReadInt32 takes four bytes in little-endian order, so TextBoxBlurEffect shows a
                ' signed 32-bit number rather than a single byte.
                Brr.BaseStream.Position = 15656811
                TextBoxBlurEffect.Text = Brr.ReadInt32()

            Finally
                ' Closing here releases the read handle before the same file is reopened for
                ' writing below.
                Brr.Close()
            End Try
        Else
            Exit Sub
        End If

        ' These lines run only once a file was chosen.
        CheckBoxEXE100org.Checked = True
        ' Both open items are disabled, so neither can be used again from here. The original save
        ' item and the replay group are enabled, while ToolStripSave101Org is turned off.
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        OpenEXECrackedToolStripMenuItem.Enabled = False
        SaveEXEOriginalToolStripMenuItem.Enabled = True
        ToolStripSave101Org.Enabled = False
        GroupBoxCameraTye.Enabled = True
        GroupBoxReplay.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True


        ' The box was checked just above, so this block always runs after a successful load.
        If CheckBoxEXE100org.Checked = True Then
            ' This reopens the same path for read-write, so the executable is already changed at
            ' load time, before any save is chosen.
            Dim bW = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' Each list item is written as one byte at base + index. SetSelected(i, True)
                ' makes item i current in a single-selection list, so the inner loop runs once
                ' with j = i and Text gives that item's text. For example, item 2 holding "5"
                ' writes 5 at 17893226 + 2 = 17893228. Item text that does not convert to a Byte
                ' throws, and the Finally closes the writer with earlier bytes kept.
                For i = 0 To (ListBoxPES12OriginalCameras.Items.Count - 1)
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                    For j = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex
                        bW.BaseStream.Position = 17893226 + j * 1
                        Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                        bW.Write(cameraByte)
                    Next
                Next
            Finally
                bW.Close()
            End Try
        End If
        ' The label is set only if the list write finished without an exception.
        lblLoadGame.Text = "pes2012 EXE loaded ..."
    End Sub

    ''' <summary>
    ''' Follows the same sequence as the original-exe handler with a second offset table. Every
    ''' camera offset sits 3072 bytes lower, so 17893462 becomes 17890390. The replay and blur
    ''' offsets sit 6816 bytes higher, so 4981727 becomes 4988543.
    ''' </summary>
    Private Sub ToolStripOpen100Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen100Cracked.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "Bin-File (pes2012.exe)|*.exe"
        ofd.FileName = "pes2012.exe"
        ofd.Title = "Datei " & ChrW(214) & "ffnen"

        If ofd.ShowDialog() = DialogResult.OK Then
            TextBoxPfad.Text = ofd.FileName
            ' As in the other open handler, the reader comes from the dialog's read-only stream
            ' and is closed in the Finally before any write.
            Dim Brr As BinaryReader = New BinaryReader(ofd.OpenFile(), System.Text.Encoding.Default)
            Try

                Brr.BaseStream.Position = 17890390    '1. Value Object = Normal / Vision{normal, runner} / (Wide Normal)
                TextBoxNormalWideHeight.Text = Brr.ReadByte()  'Normalwide height*
                Brr.BaseStream.Position = 17890398
                TextBoxNormalwideNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890403
                TextBoxNormalWideFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890542   '(Wide Blimp, Overhead (4th View))runner?, blimp?
                TextBoxNormalBlimpHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890550
                TextBoxNormalBlimpNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890555
                TextBoxNormalBlimpFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890466  '(Player View, Side Fly) Vision?, runner ?, side fly ?
                TextBoxPitchHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890474
                TextBoxPitchNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890479
                TextBoxPitchFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17891150   '(Wide FIFA Style)
                TextBoxVertWideHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17891158
                TextBoxVertWideNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17891163
                TextBoxVertWideFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17891226
                TextBoxPlayHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17891234
                TextBoxPlayNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17891239
                TextBoxPlayFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890770
                TextBoxLiveBroadHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890778
                TextBoxLiveBroadNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890783
                TextBoxLiveBroadFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890238
                TextBoxMidRangeHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890246
                TextBoxMidRangeNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890251
                TextBoxMidRangeFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890314
                TextBoxLongHeight.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890322
                TextBoxLongNear.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890327
                TextBoxLongFar.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890490 'camera angle and modulator
                TextBoxAnglePitch.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890414
                TextBoxAngleWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890338
                TextBoxAnglelLong.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890262
                TextBoxAngleMidRange.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890794
                TextBoxAngleLiveBroad.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890566
                TextBoxAngleBlimp.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17891174
                TextBoxAngleVertiWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17891250
                TextBoxAnglePlayer.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890491
                TextBoxModulatorPitch.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890415
                TextBoxModulatorWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890339
                TextBoxModulatorLong.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890263
                TextBoxModulatorMidRange.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17890795
                TextBoxModulatorLiveBroad.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17890567
                TextBoxModulatorBlimp.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 17891175
                TextBoxModulatorVertiWide.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 17891251
                TextBoxModulatorPlayer.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 4988543
                TextBoxReplayShot.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 4988487
                TextBoxReplayGoal.Text = Brr.ReadByte()
                Brr.BaseStream.Position = 4988515
                TextBoxReplayFoul.Text = Brr.ReadByte()

                Brr.BaseStream.Position = 4989021
                TextBoxReplayOffside.Text = Brr.ReadByte()

                ' The four-byte blur value is read from this table's own offset, again as a signed
                ' little-endian Int32.
                Brr.BaseStream.Position = 15663627
                TextBoxBlurEffect.Text = Brr.ReadInt32()

            Finally
                Brr.Close()
            End Try
        Else
            Exit Sub
        End If

        ' Unlike the original-exe path, GroupBoxReplay is not enabled here. The cracked save item
        ' is enabled instead of the original one, and ToolStripSave101Cracked is turned off.
        CheckBoxEXE100cracked.Checked = True
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        OpenEXECrackedToolStripMenuItem.Enabled = False
        SaveEXECrackedToolStripMenuItem.Enabled = True
        ToolStripSave101Cracked.Enabled = False
        GroupBoxCameraTye.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True

        ' This is always true at this point. The same list is written as bytes starting at
        ' 17890154, so item j lands at 17890154 + j.
        If CheckBoxEXE100cracked.Checked = True Then
            Dim bW = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' With an empty list Count - 1 is -1, so no iteration runs and the file is opened
                ' and closed unchanged.
                For i = 0 To (ListBoxPES12OriginalCameras.Items.Count - 1)
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                    For j = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex
                        bW.BaseStream.Position = 17890154 + j * 1
                        Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                        bW.Write(cameraByte)
                    Next
                Next
            Finally
                bW.Close()
            End Try
        End If
        ' This line is reached only after the list write completes.
        lblLoadGame.Text = "pes2012 cracked EXE loaded ..."
    End Sub

End Class
End Namespace
