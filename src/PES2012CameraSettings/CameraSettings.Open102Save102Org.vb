' Loads camera, replay and blur values from a chosen pes2012.exe into the form's text boxes,
' writes the camera list bytes into that file straight after loading, and can later write the
' edited boxes back. Every value sits at a fixed absolute file offset. The cracked-layout handler
' reads the same fields at offsets exactly 3072 bytes lower than the original-layout handler, for
' example 17963726 instead of 17966798. A successful open must come first, because saving takes
' its target path from TextBoxPfad and only the open handlers fill it. Each loader closes its
' BinaryReader before a BinaryWriter reopens the same path for read/write.
Imports System.Text
Imports System.IO
Imports System.Math
Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens an original-layout executable and fills each setting box with the decimal text of one
    ''' byte read at a fixed offset. It then updates menu and control enablement and writes the
    ''' camera list bytes into the same file. Cancelling the dialog leaves the path, every box and
    ''' the menus as they were.
    ''' </summary>
    Private Sub ToolStripOpen102Original_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen102Original.Click
        Dim pes As New OpenFileDialog With {
            .Filter = "Bin-File (pes2012.exe)|*.exe",
            .FileName = "pes2012.exe",
            .Title = "Datei Öffnen"
        }

        ' Check if user clicked OK to select the file.
        If pes.ShowDialog() = DialogResult.OK Then
            ' The path is stored before any read, so if a read throws, this box already shows the
            ' new file while the fields may be only partly refreshed.
            TextBoxPfad.Text = pes.FileName

            ' OpenFile gives a read-only stream. Encoding.Default only matters for character
            ' reads, and this reader uses only ReadByte and ReadInt32.
            Dim brLoad As New BinaryReader(pes.OpenFile, Encoding.Default)
            Try
                ' Each camera keeps three bytes at fixed distances from its first: height at the
                ' base, near at +8 and far at +13 (17966798, 17966806, 17966811). Assigning a Byte
                ' to Text stores its decimal string, so a byte of 42 shows as "42". Moving
                ' Position past the end is allowed, but ReadByte there throws
                ' EndOfStreamException, which skips every later read and all the enablement
                ' changes below.
                brLoad.BaseStream.Position = 17966798
                TextBoxNormalWideHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966806)
                TextBoxNormalwideNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966811)
                TextBoxNormalWideFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17966950)
                TextBoxNormalBlimpHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966958)
                TextBoxNormalBlimpNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966963)
                TextBoxNormalBlimpFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17966874)
                TextBoxPitchHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966882)
                TextBoxPitchNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966887)
                TextBoxPitchFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17967558)
                TextBoxVertWideHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967566)
                TextBoxVertWideNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967571)
                TextBoxVertWideFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17967634)
                TextBoxPlayHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967642)
                TextBoxPlayNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967647)
                TextBoxPlayFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17967178)
                TextBoxLiveBroadHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967186)
                TextBoxLiveBroadNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967191)
                TextBoxLiveBroadFar.Text = brLoad.ReadByte


                ' Mid-range has the lowest base, and the bases then rise in 76-byte steps:
                ' mid-range 17966646, long 17966722, wide 17966798, pitch 17966874, blimp
                ' 17966950. Live broadcast is at 17967178 (three steps past blimp), vertical wide
                ' at 17967558 and player at 17967634.
                brLoad.BaseStream.Position = (17966646)
                TextBoxMidRangeHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966654)
                TextBoxMidRangeNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966659)
                TextBoxMidRangeFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17966722)
                TextBoxLongHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966730)
                TextBoxLongNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966735)
                TextBoxLongFar.Text = brLoad.ReadByte


                ' Each angle byte lies 24 bytes after its camera's height byte: pitch 17966874 +
                ' 24 = 17966898, wide 17966798 + 24 = 17966822, long 17966722 + 24 = 17966746.
                brLoad.BaseStream.Position = (17966898)
                TextBoxAnglePitch.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966822)
                TextBoxAngleWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966746)
                TextBoxAnglelLong.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966670)
                TextBoxAngleMidRange.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967202)
                TextBoxAngleLiveBroad.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966974)
                TextBoxAngleBlimp.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967582)
                TextBoxAngleVertiWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967658)
                TextBoxAnglePlayer.Text = brLoad.ReadByte


                ' Each modulator byte directly follows its angle byte, 25 bytes past the height:
                ' the pitch angle is at 17966898 and the pitch modulator at 17966899.
                brLoad.BaseStream.Position = (17966899)
                TextBoxModulatorPitch.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966823)
                TextBoxModulatorWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966747)
                TextBoxModulatorLong.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966671)
                TextBoxModulatorMidRange.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967203)
                TextBoxModulatorLiveBroad.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17966975)
                TextBoxModulatorBlimp.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967583)
                TextBoxModulatorVertiWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17967659)
                TextBoxModulatorPlayer.Text = brLoad.ReadByte



                ' The replay bytes sit in a separate, much lower region of the file. Shot, goal,
                ' foul and offside each have their own offset, with no shared stride.
                brLoad.BaseStream.Position = (4996271)
                TextBoxReplayShot.Text = brLoad.ReadByte


                brLoad.BaseStream.Position = (4996215)
                TextBoxReplayGoal.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (4996243)
                TextBoxReplayFoul.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (4996749)
                TextBoxReplayOffside.Text = brLoad.ReadByte


                ' Unlike the single-byte fields, this reads four bytes as a little-endian Int32,
                ' so the bytes 10 00 00 00 display as "16".
                brLoad.BaseStream.Position = (15671355)
                TextBoxBlurEffect.Text = brLoad.ReadInt32
            Finally
                ' Closing in Finally releases the file even when a read throws. The reader is
                ' closed here, before the writer further down opens the same path for read/write.
                brLoad.Close()
            End Try
        Else
            ' On cancel nothing below runs, so the check boxes, menus and file stay untouched.
            Exit Sub
        End If
        ' Everything from here runs only after all reads succeeded. The original-layout check box
        ' records which layout was loaded.
        CheckBoxEXE120org.Checked = True
        ' Both open items are disabled, so after one successful load these menu items cannot open
        ' another file of either layout.
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        OpenEXECrackedToolStripMenuItem.Enabled = False

        SaveEXEOriginalToolStripMenuItem.Enabled = True

        ' The save entries for the 100 and 101 layouts are turned off, while the original-layout
        ' save item was turned on just above.
        ToolStripSave100Org.Enabled = False
        ToolStripSave101Org.Enabled = False


        ' The editing controls become usable only at this point. This handler also enables the
        ' replay group, which the cracked-layout handler leaves as it is.
        GroupBoxCameraTye.Enabled = True
        GroupBoxReplay.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True


        ' The check box was set a few lines above, so on this path the block runs after each
        ' successful load and modifies the file before the user has saved anything.
        If CheckBoxEXE120org.Checked = True Then
            Dim byteindex As Integer
            Dim bywert As Byte
            Dim i As Integer
            'Open pes2012.exe file

            Dim bw As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try


                ' Each list item i is selected in turn, and its text, converted to a Byte, is
                ' written at 17966562 + i. For item 3 that is 17966565. Text that is not numeric
                ' or falls outside 0 to 255 throws, and the items already written stay in the
                ' file.
                For i = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
                    ' In single-selection mode this makes SelectedIndex equal i, and the inner
                    ' loop uses that index as the offset.
                    ListBoxPES12OriginalCameras.SetSelected(i, True)

                    ' Both bounds are the same index, so this body runs once per item.
                    For byteindex = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex
                        bw.BaseStream.Position = 17966562 + (byteindex * 1)
                        ' ListBox.Text returns the text of the selected item, so this converts
                        ' item i's text to a number.
                        bywert = ListBoxPES12OriginalCameras.Text
                        bw.Write(bywert)
                    Next byteindex
                Next i
            Finally
                ' The writer is closed even if a conversion throws partway through the list.
                bw.Close()
            End Try
        End If
        ' The status label changes only when the load and the list write both completed without an
        ' exception.
        lblLoadGame.Text = "pes2012 EXE loaded ..."
    End Sub

    ''' <summary>
    ''' Writes every edited value back to the original-layout offsets used when loading. Each offset
    ''' here must match its read in ToolStripOpen102Original_Click, or a value lands in another field.
    ''' FileMode.Open requires the file to exist and does not create it.
    ''' </summary>
    Private Sub ToolStripSave102Org_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave102Org.Click
            Dim bw As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try

                bw.BaseStream.Position = (17966798)
                Dim bywert01 As Byte
                ' Text becomes a Byte by implicit conversion: "42" becomes 42, while empty,
                ' non-numeric or out-of-range text such as "300" throws. Every byte written before
                ' that point stays in the file, and the Finally still closes it.
                bywert01 = TextBoxNormalWideHeight.Text
                bw.Write(bywert01)

                bw.BaseStream.Position = (17966806)
                Dim bywert02 As Byte
                bywert02 = TextBoxNormalwideNear.Text
                bw.Write(bywert02)

                bw.BaseStream.Position = (17966811)
                Dim bywert03 As Byte
                bywert03 = TextBoxNormalWideFar.Text
                bw.Write(bywert03)


                bw.BaseStream.Position = (17966950)
                Dim bywert04 As Byte
                bywert04 = TextBoxNormalBlimpHeight.Text
                bw.Write(bywert04)

                bw.BaseStream.Position = (17966958)
                Dim bywert05 As Byte
                bywert05 = TextBoxNormalBlimpNear.Text
                bw.Write(bywert05)


                bw.BaseStream.Position = (17966963)
                Dim bywert06 As Byte
                bywert06 = TextBoxNormalBlimpFar.Text
                bw.Write(bywert06)

                ' The pitch group uses the same height, +8 and +13 layout that the loader reads,
                ' at base 17966874.
                bw.BaseStream.Position = (17966874)
                Dim bywert16 As Byte
                bywert16 = TextBoxPitchHeight.Text
                bw.Write(bywert16)

                bw.BaseStream.Position = (17966882)
                Dim bywert17 As Byte
                bywert17 = TextBoxPitchNear.Text
                bw.Write(bywert17)

                bw.BaseStream.Position = (17966887)
                Dim bywert18 As Byte
                bywert18 = TextBoxPitchFar.Text
                bw.Write(bywert18)

                bw.BaseStream.Position = (17967558)
                Dim bywert34 As Byte
                bywert34 = TextBoxVertWideHeight.Text
                bw.Write(bywert34)

                bw.BaseStream.Position = (17967566)
                Dim bywert35 As Byte
                bywert35 = TextBoxVertWideNear.Text
                bw.Write(bywert35)

                bw.BaseStream.Position = (17967571)
                Dim bywert36 As Byte
                bywert36 = TextBoxVertWideFar.Text
                bw.Write(bywert36)


                bw.BaseStream.Position = (17967634)
                Dim bywert22 As Byte
                bywert22 = TextBoxPlayHeight.Text
                bw.Write(bywert22)

                bw.BaseStream.Position = (17967642)
                Dim bywert23 As Byte
                bywert23 = TextBoxPlayNear.Text
                bw.Write(bywert23)

                bw.BaseStream.Position = (17967647)
                Dim bywert24 As Byte
                bywert24 = TextBoxPlayFar.Text
                bw.Write(bywert24)

                bw.BaseStream.Position = (17967178)
                Dim bywert07 As Byte
                bywert07 = TextBoxLiveBroadHeight.Text
                bw.Write(bywert07)

                bw.BaseStream.Position = (17967186)
                Dim bywert08 As Byte
                bywert08 = TextBoxLiveBroadNear.Text
                bw.Write(bywert08)

                bw.BaseStream.Position = (17967191)
                Dim bywert09 As Byte
                bywert09 = TextBoxLiveBroadFar.Text
                bw.Write(bywert09)


                bw.BaseStream.Position = (17966646)
                Dim bywert10 As Byte
                bywert10 = TextBoxMidRangeHeight.Text
                bw.Write(bywert10)

                bw.BaseStream.Position = (17966654)
                Dim bywert11 As Byte
                bywert11 = TextBoxMidRangeNear.Text
                bw.Write(bywert11)

                bw.BaseStream.Position = (17966659)
                Dim bywert12 As Byte
                bywert12 = TextBoxMidRangeFar.Text
                bw.Write(bywert12)

                bw.BaseStream.Position = (17966722)
                Dim bywert13 As Byte
                bywert13 = TextBoxLongHeight.Text
                bw.Write(bywert13)

                bw.BaseStream.Position = (17966730)
                Dim bywert14 As Byte
                bywert14 = TextBoxLongNear.Text
                bw.Write(bywert14)

                bw.BaseStream.Position = (17966735)
                Dim bywert15 As Byte
                bywert15 = TextBoxLongFar.Text
                bw.Write(bywert15)


                ' The angle and modulator writes use the same height + 24 and height + 25
                ' positions as the loader. A camera's height, near, far, angle and modulator
                ' offsets therefore move together if its base moves.
                bw.BaseStream.Position = (17966898)
                Dim bywert25 As Byte
                bywert25 = TextBoxAnglePitch.Text
                bw.Write(bywert25)

                bw.BaseStream.Position = (17966822)
                Dim bywert26 As Byte
                bywert26 = TextBoxAngleWide.Text
                bw.Write(bywert26)

                bw.BaseStream.Position = (17966746)
                Dim bywert27 As Byte
                bywert27 = TextBoxAnglelLong.Text
                bw.Write(bywert27)

                bw.BaseStream.Position = (17966670)
                Dim bywert28 As Byte
                bywert28 = TextBoxAngleMidRange.Text
                bw.Write(bywert28)


                bw.BaseStream.Position = (17967202)
                Dim bywert29 As Byte
                bywert29 = TextBoxAngleLiveBroad.Text
                bw.Write(bywert29)


                bw.BaseStream.Position = (17966974)
                Dim bywert30 As Byte
                bywert30 = TextBoxAngleBlimp.Text
                bw.Write(bywert30)


                bw.BaseStream.Position = (17967582)
                Dim bywert31 As Byte
                bywert31 = TextBoxAngleVertiWide.Text
                bw.Write(bywert31)

                bw.BaseStream.Position = (17967658)
                Dim bywert32 As Byte
                bywert32 = TextBoxAnglePlayer.Text
                bw.Write(bywert32)


                bw.BaseStream.Position = (17966899)
                Dim bywert37 As Byte
                bywert37 = TextBoxModulatorPitch.Text
                bw.Write(bywert37)

                bw.BaseStream.Position = (17966823)
                Dim bywert38 As Byte
                bywert38 = TextBoxModulatorWide.Text
                bw.Write(bywert38)

                bw.BaseStream.Position = (17966747)
                Dim bywert39 As Byte
                bywert39 = TextBoxModulatorLong.Text
                bw.Write(bywert39)

                bw.BaseStream.Position = (17966671)
                Dim bywert40 As Byte
                bywert40 = TextBoxModulatorMidRange.Text
                bw.Write(bywert40)


                bw.BaseStream.Position = (17967203)
                Dim bywert41 As Byte
                bywert41 = TextBoxModulatorLiveBroad.Text
                bw.Write(bywert41)


                bw.BaseStream.Position = (17966975)
                Dim bywert42 As Byte
                bywert42 = TextBoxModulatorBlimp.Text
                bw.Write(bywert42)


                bw.BaseStream.Position = (17967583)
                Dim bywert43 As Byte
                bywert43 = TextBoxModulatorVertiWide.Text
                bw.Write(bywert43)

                bw.BaseStream.Position = (17967659)
                Dim bywert44 As Byte
                bywert44 = TextBoxModulatorPlayer.Text
                bw.Write(bywert44)

                ' These four replay bytes go back to the lower region read by the loader, using
                ' the same offsets for shot, goal, foul and offside.
                bw.BaseStream.Position = (4996271)
                Dim bywert53 As Byte
                bywert53 = TextBoxReplayShot.Text
                bw.Write(bywert53)


                bw.BaseStream.Position = (4996215)
                Dim bywert19 As Byte
                bywert19 = TextBoxReplayGoal.Text
                bw.Write(bywert19)

                bw.BaseStream.Position = (4996243)
                Dim bywert20 As Byte
                bywert20 = TextBoxReplayFoul.Text
                bw.Write(bywert20)

                bw.BaseStream.Position = (4996749)
                Dim bywert21 As Byte
                bywert21 = TextBoxReplayOffside.Text
                bw.Write(bywert21)


            Finally
                ' Closing flushes the writer's buffered bytes to the file and releases the handle
                ' even when a conversion throws.
                bw.Close()
            End Try
            ' This is reached only when every conversion and write succeeded, because an exception
            ' leaves the handler before the message.
            MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)

    End Sub

    ''' <summary>
    ''' Mirrors the original-layout loader for a file whose fields all sit 3072 bytes lower: wide
    ''' height 17966798 − 3072 = 17963726, replay shot 4996271 − 3072 = 4993199, blur 15671355 −
    ''' 3072 = 15668283. Cancelling leaves the form unchanged.
    ''' </summary>
    Private Sub ToolStripOpen102Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen102Cracked.Click
        Dim pescracked As New OpenFileDialog With {
            .Filter = "Bin-File (pes2012.exe)|*.exe",
            .FileName = "pes2012.exe",
            .Title = "Datei Öffnen"
        }

        ' Check if user clicked OK to select the file.
        If pescracked.ShowDialog() = DialogResult.OK Then

            TextBoxPfad.Text = pescracked.FileName
            ' The relative layout is identical to the original loader: near at +8, far at +13,
            ' angle at +24 and modulator at +25 from each height byte. Only the base shift
            ' differs.
            Dim brLoad As New BinaryReader(pescracked.OpenFile, Encoding.Default)
            Try
                brLoad.BaseStream.Position = (17963726)
                TextBoxNormalWideHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963734)
                TextBoxNormalwideNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963739)
                TextBoxNormalWideFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17963878)
                TextBoxNormalBlimpHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963886)
                TextBoxNormalBlimpNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963891)
                TextBoxNormalBlimpFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17963802)
                TextBoxPitchHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963810)
                TextBoxPitchNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963815)
                TextBoxPitchFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17964486)
                TextBoxVertWideHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964494)
                TextBoxVertWideNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964499)
                TextBoxVertWideFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17964562)
                TextBoxPlayHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964570)
                TextBoxPlayNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964575)
                TextBoxPlayFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17964106)
                TextBoxLiveBroadHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964114)
                TextBoxLiveBroadNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964119)
                TextBoxLiveBroadFar.Text = brLoad.ReadByte


                brLoad.BaseStream.Position = (17963574)
                TextBoxMidRangeHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963582)
                TextBoxMidRangeNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963587)
                TextBoxMidRangeFar.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17963650)
                TextBoxLongHeight.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963658)
                TextBoxLongNear.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963663)
                TextBoxLongFar.Text = brLoad.ReadByte


                brLoad.BaseStream.Position = (17963826)
                TextBoxAnglePitch.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963750)
                TextBoxAngleWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963674)
                TextBoxAnglelLong.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963598)
                TextBoxAngleMidRange.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964130)
                TextBoxAngleLiveBroad.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963902)
                TextBoxAngleBlimp.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964510)
                TextBoxAngleVertiWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964586)
                TextBoxAnglePlayer.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (17963827)
                TextBoxModulatorPitch.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963751)
                TextBoxModulatorWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963675)
                TextBoxModulatorLong.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963599)
                TextBoxModulatorMidRange.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964131)
                TextBoxModulatorLiveBroad.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17963903)
                TextBoxModulatorBlimp.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964511)
                TextBoxModulatorVertiWide.Text = brLoad.ReadByte
                brLoad.BaseStream.Position = (17964587)
                TextBoxModulatorPlayer.Text = brLoad.ReadByte

                ' The replay offsets keep the same spacing as in the original layout, with shot 56
                ' bytes above goal and offside the highest of the four.
                brLoad.BaseStream.Position = (4993199)
                TextBoxReplayShot.Text = brLoad.ReadByte


                brLoad.BaseStream.Position = (4993143)
                TextBoxReplayGoal.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (4993171)
                TextBoxReplayFoul.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (4993677)
                TextBoxReplayOffside.Text = brLoad.ReadByte

                brLoad.BaseStream.Position = (15668283)
                ' The blur value is read as a four-byte little-endian Int32, like its
                ' original-layout counterpart.
                TextBoxBlurEffect.Text = brLoad.ReadInt32
            Finally
                ' The reader must be released before File.Open further down reopens this path for
                ' writing.
                brLoad.Close()
            End Try
        Else
            Exit Sub
        End If


        ' This marks the cracked layout instead of the original one. Later code can tell the two
        ' loads apart by which check box is set.
        CheckBoxEXE120cracked.Checked = True
        OpenEXECrackedToolStripMenuItem.Enabled = False
        OpenEXEOriginalToolStripMenuItem.Enabled = False

        ' Only the cracked-layout save item is enabled here. The 100 and 101 cracked save entries
        ' are switched off.
        SaveEXECrackedToolStripMenuItem.Enabled = True
        ToolStripSave100Cracked.Enabled = False
        ToolStripSave101Cracked.Enabled = False

        ' GroupBoxReplay is not touched in this path, so the replay boxes keep whatever enablement
        ' they had before.
        GroupBoxCameraTye.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True


        ' This writes the same list items as the original loader, each at 17963490 + i, which is
        ' 17966562 moved down by 3072. Item 3 therefore lands at 17963493.
        If CheckBoxEXE120cracked.Checked = True Then
            Dim byteindex As Integer
            Dim bywert As Byte
            Dim i As Integer
            'Open pes2012.exe file
            Dim bw As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try

                For i = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
                    ListBoxPES12OriginalCameras.SetSelected(i, True)

                    ' As in the original loader, both bounds equal the just-selected index, so
                    ' each item produces exactly one write.
                    For byteindex = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex
                        bw.BaseStream.Position = 17963490 + (byteindex * 1)
                        ' The selected item's text must hold a whole number from 0 to 255, or the
                        ' conversion throws and stops the loop.
                        bywert = ListBoxPES12OriginalCameras.Text
                        bw.Write(bywert)
                    Next byteindex
                Next i
            Finally
                bw.Close()
            End Try
        End If
        ' The label is set only after both the reads and the list writes finished without an
        ' exception.
        lblLoadGame.Text = "pes2012 cracked EXE loaded ..."
    End Sub

End Class
End Namespace
