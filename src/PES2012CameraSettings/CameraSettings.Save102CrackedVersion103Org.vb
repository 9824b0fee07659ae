' Reads and patches single camera bytes inside a pes2012.exe the user picks, moving values between
' fixed file offsets and the form's text boxes. The open handler fills the boxes from the 1.03
' offsets through a read-only stream and stores the path in TextBoxPfad. It then enables the 1.03
' save and writes the camera list bytes into the same file. Both save handlers reopen that path
' with File.Open and write each box back as one byte. The 1.02 cracked offsets sit exactly 14832
' bytes below the 1.03 ones; for example, wide height is 17963726 + 14832 = 17978558. Each camera
' uses a 76-byte block with height at +0, near at +8, far at +13, angle at +24 and modulator at
' +25.
Imports System.IO

Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

#Region " Menu Item Save 1.02 Cracked Version "
    ''' <summary>
    ''' Writes 24 camera bytes (eight cameras with height, near and far), eight angle bytes and
    ''' eight modulator bytes to the file named in TextBoxPfad, using the 1.02 cracked offsets.
    ''' Replay and blur values are not written here. Nothing checks which version the file is; the
    ''' bytes go to these fixed offsets whatever the file holds.
    ''' </summary>
    Private Sub ToolStripSave102Cracked_Click(sender As Object, e As EventArgs) Handles ToolStripSave102Cracked.Click
        'Save settings for EXE 1.02 Cracked Version
        Dim binaryWriter As BinaryWriter
        ' FileMode.Open requires the file to exist and keeps its contents, so only the addressed
        ' bytes change. The writer is created before Try, so if File.Open throws (missing file,
        ' empty path, file held by another handle) there is nothing for Finally to close.
        binaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
        ' If any CByte below throws because the text is empty, non-numeric or outside 0 to 255,
        ' the bytes already written stay in the file. Finally still closes the stream, and the
        ' success message is skipped.
        Try

#Region " Camera Setting "

            ' Write Die Kamera
            binaryWriter.BaseStream.Position = 17963726
            ' Each field is exactly one byte, so a box must hold a number CByte can convert to 0
            ' to 255; "256" raises an OverflowException.
            Dim normalWideHeight As Byte = CByte(TextBoxNormalWideHeight.Text)
            binaryWriter.Write(normalWideHeight)

            ' Near sits 8 bytes after the same camera's height: 17963726 + 8 = 17963734. Far
            ' follows at +13, which is 17963739.
            binaryWriter.BaseStream.Position = 17963734
            Dim normalwideNear As Byte = CByte(TextBoxNormalwideNear.Text)
            binaryWriter.Write(normalwideNear)

            binaryWriter.BaseStream.Position = 17963739
            Dim normalWideFar As Byte = CByte(TextBoxNormalWideFar.Text)
            binaryWriter.Write(normalWideFar)

            ' The blimp block starts two 76-byte blocks after the wide block: 17963726 + 152 =
            ' 17963878.
            binaryWriter.BaseStream.Position = 17963878
            Dim normalBlimpHeight As Byte = CByte(TextBoxNormalBlimpHeight.Text)
            binaryWriter.Write(normalBlimpHeight)

            binaryWriter.BaseStream.Position = 17963886
            Dim normalbBlimpNear As Byte = CByte(TextBoxNormalBlimpNear.Text)
            binaryWriter.Write(normalbBlimpNear)

            binaryWriter.BaseStream.Position = 17963891
            Dim normalbBlimpFar As Byte = CByte(TextBoxNormalBlimpFar.Text)
            binaryWriter.Write(normalbBlimpFar)

            ' The write order does not follow file order. Pitch at 17963802 lies between the wide
            ' and blimp blocks, one block after wide. The order is irrelevant because every write
            ' sets Position first.
            binaryWriter.BaseStream.Position = 17963802
            Dim pitchHeight As Byte = CByte(TextBoxPitchHeight.Text)
            binaryWriter.Write(pitchHeight)

            binaryWriter.BaseStream.Position = 17963810
            Dim pitchNear As Byte = CByte(TextBoxPitchNear.Text)
            binaryWriter.Write(pitchNear)

            binaryWriter.BaseStream.Position = 17963815
            Dim pitchFar As Byte = CByte(TextBoxPitchFar.Text)
            binaryWriter.Write(pitchFar)

            ' Vertical wide is ten blocks after wide: 17963726 + 760 = 17964486.
            binaryWriter.BaseStream.Position = 17964486
            Dim vertiWideHeight As Byte = CByte(TextBoxVertWideHeight.Text)
            binaryWriter.Write(vertiWideHeight)

            binaryWriter.BaseStream.Position = 17964494
            Dim vertiWideNear As Byte = CByte(TextBoxVertWideNear.Text)
            binaryWriter.Write(vertiWideNear)

            binaryWriter.BaseStream.Position = 17964499
            Dim vertiWideFar As Byte = CByte(TextBoxVertWideFar.Text)
            binaryWriter.Write(vertiWideFar)

            ' Play is the block right after vertical wide: 17964486 + 76 = 17964562.
            binaryWriter.BaseStream.Position = 17964562
            Dim playHeight As Byte = CByte(TextBoxPlayHeight.Text)
            binaryWriter.Write(playHeight)

            binaryWriter.BaseStream.Position = 17964570
            Dim playNear As Byte = CByte(TextBoxPlayNear.Text)
            binaryWriter.Write(playNear)

            binaryWriter.BaseStream.Position = 17964575
            Dim playFar As Byte = CByte(TextBoxPlayFar.Text)
            binaryWriter.Write(playFar)

            ' Live broadcast is five blocks after wide: 17963726 + 380 = 17964106.
            binaryWriter.BaseStream.Position = 17964106
            Dim liveBroadHeight As Byte = CByte(TextBoxLiveBroadHeight.Text)
            binaryWriter.Write(liveBroadHeight)

            binaryWriter.BaseStream.Position = 17964114
            Dim liveBroadNear As Byte = CByte(TextBoxLiveBroadNear.Text)
            binaryWriter.Write(liveBroadNear)

            binaryWriter.BaseStream.Position = 17964119
            Dim liveBroadFar As Byte = CByte(TextBoxLiveBroadFar.Text)
            binaryWriter.Write(liveBroadFar)

            ' Mid range is the lowest of these blocks, two blocks before wide: 17963726 − 152 =
            ' 17963574.
            binaryWriter.BaseStream.Position = 17963574
            Dim midRangeHeight As Byte = CByte(TextBoxMidRangeHeight.Text)
            binaryWriter.Write(midRangeHeight)

            binaryWriter.BaseStream.Position = 17963582
            Dim miRangeNear As Byte = CByte(TextBoxMidRangeNear.Text)
            binaryWriter.Write(miRangeNear)

            binaryWriter.BaseStream.Position = 17963587
            Dim midRangeFar As Byte = CByte(TextBoxMidRangeFar.Text)
            binaryWriter.Write(midRangeFar)

            binaryWriter.BaseStream.Position = 17963650
            Dim longHeight As Byte = CByte(TextBoxLongHeight.Text)
            binaryWriter.Write(longHeight)

            binaryWriter.BaseStream.Position = 17963658
            Dim longNear As Byte = CByte(TextBoxLongNear.Text)
            binaryWriter.Write(longNear)

            binaryWriter.BaseStream.Position = 17963663
            Dim longFar As Byte = CByte(TextBoxLongFar.Text)
            binaryWriter.Write(longFar)

#End Region

#Region " Normal Settings "

            ' Write Die Normale Werte
            binaryWriter.BaseStream.Position = 17963826
            ' Each angle byte sits 24 bytes after its camera's height; for pitch, 17963802 + 24 =
            ' 17963826.
            Dim normalCamPitch As Byte = CByte(TextBoxAnglePitch.Text)
            binaryWriter.Write(normalCamPitch)

            binaryWriter.BaseStream.Position = 17963750
            ' Wide angle: 17963726 + 24 = 17963750. The other angles follow the same +24 rule from
            ' their block starts.
            Dim normalCamWideN As Byte = CByte(TextBoxAngleWide.Text)
            binaryWriter.Write(normalCamWideN)

            binaryWriter.BaseStream.Position = 17963674
            Dim normalCamLong As Byte = CByte(TextBoxAnglelLong.Text)
            binaryWriter.Write(normalCamLong)

            binaryWriter.BaseStream.Position = 17963598
            Dim normalCamMidRange As Byte = CByte(TextBoxAngleMidRange.Text)
            binaryWriter.Write(normalCamMidRange)

            ' Live broadcast angle: 17964106 + 24 = 17964130.
            binaryWriter.BaseStream.Position = 17964130
            Dim normalCamLiveBroad As Byte = CByte(TextBoxAngleLiveBroad.Text)
            binaryWriter.Write(normalCamLiveBroad)

            binaryWriter.BaseStream.Position = 17963902
            Dim normalCamBlimp As Byte = CByte(TextBoxAngleBlimp.Text)
            binaryWriter.Write(normalCamBlimp)

            binaryWriter.BaseStream.Position = 17964510
            Dim normalCamVertiWide As Byte = CByte(TextBoxAngleVertiWide.Text)
            binaryWriter.Write(normalCamVertiWide)

            binaryWriter.BaseStream.Position = 17964586
            Dim normalCampPlayer As Byte = CByte(TextBoxAnglePlayer.Text)
            binaryWriter.Write(normalCampPlayer)

#End Region

#Region " Normal Modulator "

            ' Write Die Normale Werte
            binaryWriter.BaseStream.Position = 17963827
            ' Each modulator is the byte right after its camera's angle, e.g. 17963826 + 1 =
            ' 17963827 for pitch. The two neighbours are written in separate passes, each after
            ' its own seek.
            Dim normalCamModulator As Byte = CByte(TextBoxModulatorPitch.Text)
            binaryWriter.Write(normalCamModulator)

            binaryWriter.BaseStream.Position = 17963751
            Dim normalCamWideModulator As Byte = CByte(TextBoxModulatorWide.Text)
            binaryWriter.Write(normalCamWideModulator)

            binaryWriter.BaseStream.Position = 17963675
            Dim normalCamLongModulator As Byte = CByte(TextBoxModulatorLong.Text)
            binaryWriter.Write(normalCamLongModulator)

            binaryWriter.BaseStream.Position = 17963599
            Dim normalCamMidRangeModulator As Byte = CByte(TextBoxModulatorMidRange.Text)
            binaryWriter.Write(normalCamMidRangeModulator)

            binaryWriter.BaseStream.Position = 17964131
            Dim normalCamLiveBroadModulator As Byte = CByte(TextBoxModulatorLiveBroad.Text)
            binaryWriter.Write(normalCamLiveBroadModulator)

            binaryWriter.BaseStream.Position = 17963903
            Dim normalCamBlimpModulator As Byte = CByte(TextBoxModulatorBlimp.Text)
            binaryWriter.Write(normalCamBlimpModulator)

            binaryWriter.BaseStream.Position = 17964511
            Dim normalCamVertiWideModulator As Byte = CByte(TextBoxModulatorVertiWide.Text)
            binaryWriter.Write(normalCamVertiWideModulator)

            binaryWriter.BaseStream.Position = 17964587
            Dim normalCampPlayerModulator As Byte = CByte(TextBoxModulatorPlayer.Text)
            binaryWriter.Write(normalCampPlayerModulator)

#End Region

        Finally
            ' Close flushes and releases the handle on both success and failure. Without it, the
            ' next File.Open on this path would fail while this handle stays open.
            binaryWriter.Close()
        End Try

        ' Reached only when every write succeeded; an exception skips this and leaves the handler.
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)
    End Sub

#End Region

#Region " MenuItem Open 1.03 Original click Event "

    ''' <summary>
    ''' Lets the user pick the executable and reads the 1.03 original offsets into the boxes. It
    ''' then switches the menus to the 1.03 layout and writes the camera list into the file.
    ''' Cancelling the dialog leaves the path, every box and every menu unchanged.
    ''' </summary>
    Private Sub ToolStripOpen103Original_Click(sender As Object, e As EventArgs) Handles ToolStripOpen103Original.Click
        Dim openfile As New OpenFileDialog

        ' The filter shows any .exe while FileName only preselects pes2012.exe, so any executable
        ' can be chosen and read at these offsets.
        openfile.Filter = "Bin-File (pes2012.exe)|*.exe"
        openfile.FileName = "pes2012.exe"
        openfile.Title = "Datei Öffnen"

        If openfile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' The path is stored first because both save handlers and the list write below reopen
            ' the file through this text.
            TextBoxPfad.Text = openfile.FileName

            'Lese PES12 Kameraeinstellungen
            Dim binaryReader As BinaryReader
            ' The dialog's stream is read-only. Writing happens later through a separate
            ' File.Open. The encoding only affects character reads. Everything read here is single
            ' bytes and one Int32.
            binaryReader = New BinaryReader(openfile.OpenFile(), System.Text.Encoding.Default)
            Try

#Region " Kamera Einstellungen Auslesen "

                ' Read Camera Settings
                binaryReader.BaseStream.Position = 17978558
                ' ReadByte gives 0 to 255, and the implicit conversion puts it into Text as a
                ' decimal, e.g. byte 0x14 shows as "20". A file shorter than the offset makes
                ' ReadByte throw EndOfStreamException. These offsets match the ones
                ' ToolStripSave103Org_Click writes, so a load followed by a save without edits
                ' rewrites the same values.
                TextBoxNormalWideHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978566
                TextBoxNormalwideNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978571
                TextBoxNormalWideFar.Text = binaryReader.ReadByte()

                binaryReader.BaseStream.Position = 17978710
                TextBoxNormalBlimpHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978718
                TextBoxNormalBlimpNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978723
                TextBoxNormalBlimpFar.Text = binaryReader.ReadByte()

                binaryReader.BaseStream.Position = 17978634
                TextBoxPitchHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978642
                TextBoxPitchNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978647
                TextBoxPitchFar.Text = binaryReader.ReadByte()

                binaryReader.BaseStream.Position = 17979318
                TextBoxVertWideHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17979326
                TextBoxVertWideNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17979331
                TextBoxVertWideFar.Text = binaryReader.ReadByte()

                binaryReader.BaseStream.Position = 17979394
                TextBoxPlayHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17979402
                TextBoxPlayNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17979407
                TextBoxPlayFar.Text = binaryReader.ReadByte()

                binaryReader.BaseStream.Position = 17978938
                TextBoxLiveBroadHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978946
                TextBoxLiveBroadNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978951
                TextBoxLiveBroadFar.Text = binaryReader.ReadByte()

                binaryReader.BaseStream.Position = 17978406
                TextBoxMidRangeHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978414
                TextBoxMidRangeNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978419
                TextBoxMidRangeFar.Text = binaryReader.ReadByte()

                binaryReader.BaseStream.Position = 17978482
                TextBoxLongHeight.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978490
                TextBoxLongNear.Text = binaryReader.ReadByte()
                binaryReader.BaseStream.Position = 17978495
                TextBoxLongFar.Text = binaryReader.ReadByte()

#End Region

#Region " Normal Camera Settings Auslesen "

                ' Angles use the same +24 rule as the writers: pitch height 17978634 + 24 =
                ' 17978658.
                binaryReader.BaseStream.Position = 17978658
                TextBoxAnglePitch.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978582
                TextBoxAngleWide.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978506
                TextBoxAnglelLong.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978430
                TextBoxAngleMidRange.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978962 'checked
                TextBoxAngleLiveBroad.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978734
                TextBoxAngleBlimp.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17979342 'checked
                TextBoxAngleVertiWide.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17979418 'checked
                TextBoxAnglePlayer.Text = binaryReader.ReadByte

#End Region

#Region " Normal Modulator Auslesen "

                ' Modulators are the byte after each angle, +25 from the block start: 17978634 +
                ' 25 = 17978659.
                binaryReader.BaseStream.Position = 17978659
                TextBoxModulatorPitch.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978583
                TextBoxModulatorWide.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978507
                TextBoxModulatorLong.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978431
                TextBoxModulatorMidRange.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978963
                TextBoxModulatorLiveBroad.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17978735
                TextBoxModulatorBlimp.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17979343
                TextBoxModulatorVertiWide.Text = binaryReader.ReadByte
                binaryReader.BaseStream.Position = 17979419
                TextBoxModulatorPlayer.Text = binaryReader.ReadByte

#End Region

#Region " Replay Einstellungen Auslesen "

                ' Read Replay Settings
                binaryReader.BaseStream.Position = 4986959
                ' The replay values lie far below the camera blocks. Goal 4986903, foul 4986931
                ' and shot 4986959 are 28 bytes apart. The offside value read further on at
                ' 5008509 is shown but not written by either save handler.
                TextBoxReplayShot.Text = binaryReader.ReadByte

                binaryReader.BaseStream.Position = 4986903
                TextBoxReplayGoal.Text = binaryReader.ReadByte

                binaryReader.BaseStream.Position = 4986931
                TextBoxReplayFoul.Text = binaryReader.ReadByte

                binaryReader.BaseStream.Position = 5008509
                TextBoxReplayOffside.Text = binaryReader.ReadByte

#End Region

#Region " Blurr Effect Look Bei ProEvo 12 "

                binaryReader.BaseStream.Position = 15683115
                ' ReadInt32 takes four bytes starting at 15683115 in little-endian order and shows
                ' the signed result. Neither save handler in this file writes it back.
                TextBoxBlurEffect.Text = binaryReader.ReadInt32

#End Region

            Finally
                ' The reader must be closed before the File.Open below. File.Open with only a mode
                ' asks for no sharing and would fail while this stream is still open.
                binaryReader.Close()
            End Try
        Else
            ' Cancel leaves here, so the menu changes and the list write run only after a
            ' completed read.
            Exit Sub
        End If

        ' The If below tests this box right after it is set, so on this path its body always runs.
        CheckBoxEXE130org.Checked = True
        ' Afterwards the 1.03 save is the usable original save: both open items and the 1.00, 1.01
        ' and 1.02 original saves are disabled.
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        OpenEXECrackedToolStripMenuItem.Enabled = False
        SaveEXEOriginalToolStripMenuItem.Enabled = True
        ToolStripSave100Org.Enabled = False
        ToolStripSave101Org.Enabled = False
        ToolStripSave102Org.Enabled = False
        ' The camera, replay and angle controls become editable only once the boxes hold values
        ' read from a file.
        GroupBoxCameraTye.Enabled = True
        GroupBoxReplay.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True

        If CheckBoxEXE130org.Checked = True Then
            Dim binaryWriter As BinaryWriter
            ' This writes into the executable as part of loading, before the user chooses any
            ' save.
            binaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try

                Dim i As Integer
                ' An empty list gives the bound −1, so nothing is written. Otherwise each item is
                ' selected, then SelectedIndex and Text are read back. In a single-selection list
                ' that index is i, so the item's text is stored at 17978322 + i; for example, the
                ' third item (i = 2) goes to 17978324.
                For i = 0 To ListBoxPES12OriginalCameras.Items.Count() - 1
                    ' für select all
                    ListBoxPES12OriginalCameras.SetSelected(i, True)

                    Dim j As Integer
                    ' Start and end are both SelectedIndex, so the body runs once per outer pass.
                    For j = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex
                        ' One byte per item, so the list occupies consecutive bytes from 17978322,
                        ' which is 84 bytes before the mid-range height at 17978406.
                        binaryWriter.BaseStream.Position = (17978322 + (j * 1))

                        Dim zelle As Byte
                        ' Text converts implicitly to Byte: an entry "7" becomes 7. A non-numeric
                        ' entry throws InvalidCastException and one above 255 throws
                        ' OverflowException, and any earlier list bytes stay written.
                        zelle = ListBoxPES12OriginalCameras.Text

                        binaryWriter.Write(zelle)
                    Next j
                Next i

            Finally
                binaryWriter.Close()
            End Try
        End If

        ' Set only after both the read and the list write finished without an exception.
        lblLoadGame.Text = "pes2012 EXE loaded ..."
    End Sub

#End Region

#Region " Menu Item Save 1.03 Org Version "
    ''' <summary>
    ''' Writes the same 40 camera, angle and modulator bytes the open handler reads, at the 1.03
    ''' offsets, plus the shot, goal and foul replay bytes. The offside and blur values shown after
    ''' opening are not written.
    ''' </summary>
    Private Sub ToolStripSave103Org_Click(sender As Object, e As EventArgs) Handles ToolStripSave103Org.Click
        'Save settings for EXE 1.03 Original Version
        Dim binaryWriter As BinaryWriter
        ' As in the 1.02 save, each field changes exactly one byte in place, and a failed
        ' conversion leaves the earlier bytes written.
        binaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
        Try

#Region " Camera Setting "

            ' Write Die Kamera
            binaryWriter.BaseStream.Position = 17978558
            ' These offsets are the 1.02 cracked ones plus 14832, e.g. 17963726 + 14832 =
            ' 17978558, and equal the reads in ToolStripOpen103Original_Click.
            Dim normalWideHeight As Byte = CByte(TextBoxNormalWideHeight.Text)
            binaryWriter.Write(normalWideHeight)

            binaryWriter.BaseStream.Position = 17978566
            Dim normalwideNear As Byte = CByte(TextBoxNormalwideNear.Text)
            binaryWriter.Write(normalwideNear)

            binaryWriter.BaseStream.Position = 17978571
            Dim normalWideFar As Byte = CByte(TextBoxNormalWideFar.Text)
            binaryWriter.Write(normalWideFar)

            binaryWriter.BaseStream.Position = 17978710
            Dim normalBlimpHeight As Byte = CByte(TextBoxNormalBlimpHeight.Text)
            binaryWriter.Write(normalBlimpHeight)

            binaryWriter.BaseStream.Position = 17978718
            Dim normalbBlimpNear As Byte = CByte(TextBoxNormalBlimpNear.Text)
            binaryWriter.Write(normalbBlimpNear)

            binaryWriter.BaseStream.Position = 17978723
            Dim normalbBlimpFar As Byte = CByte(TextBoxNormalBlimpFar.Text)
            binaryWriter.Write(normalbBlimpFar)

            binaryWriter.BaseStream.Position = 17978634
            Dim pitchHeight As Byte = CByte(TextBoxPitchHeight.Text)
            binaryWriter.Write(pitchHeight)

            binaryWriter.BaseStream.Position = 17978642
            Dim pitchNear As Byte = CByte(TextBoxPitchNear.Text)
            binaryWriter.Write(pitchNear)

            binaryWriter.BaseStream.Position = 17978647
            Dim pitchFar As Byte = CByte(TextBoxPitchFar.Text)
            binaryWriter.Write(pitchFar)

            binaryWriter.BaseStream.Position = 17979318
            Dim vertiWideHeight As Byte = CByte(TextBoxVertWideHeight.Text)
            binaryWriter.Write(vertiWideHeight)

            binaryWriter.BaseStream.Position = 17979326
            Dim vertiWideNear As Byte = CByte(TextBoxVertWideNear.Text)
            binaryWriter.Write(vertiWideNear)

            binaryWriter.BaseStream.Position = 17979331
            Dim vertiWideFar As Byte = CByte(TextBoxVertWideFar.Text)
            binaryWriter.Write(vertiWideFar)

            binaryWriter.BaseStream.Position = 17979394
            Dim playHeight As Byte = CByte(TextBoxPlayHeight.Text)
            binaryWriter.Write(playHeight)

            binaryWriter.BaseStream.Position = 17979402
            Dim playNear As Byte = CByte(TextBoxPlayNear.Text)
            binaryWriter.Write(playNear)

            binaryWriter.BaseStream.Position = 17979407
            Dim playFar As Byte = CByte(TextBoxPlayFar.Text)
            binaryWriter.Write(playFar)

            binaryWriter.BaseStream.Position = 17978938
            Dim liveBroadHeight As Byte = CByte(TextBoxLiveBroadHeight.Text)
            binaryWriter.Write(liveBroadHeight)

            binaryWriter.BaseStream.Position = 17978946
            Dim liveBroadNear As Byte = CByte(TextBoxLiveBroadNear.Text)
            binaryWriter.Write(liveBroadNear)

            binaryWriter.BaseStream.Position = 17978951
            Dim liveBroadFar As Byte = CByte(TextBoxLiveBroadFar.Text)
            binaryWriter.Write(liveBroadFar)

            binaryWriter.BaseStream.Position = 17978406
            Dim midRangeHeight As Byte = CByte(TextBoxMidRangeHeight.Text)
            binaryWriter.Write(midRangeHeight)

            binaryWriter.BaseStream.Position = 17978414
            Dim miRangeNear As Byte = CByte(TextBoxMidRangeNear.Text)
            binaryWriter.Write(miRangeNear)

            binaryWriter.BaseStream.Position = 17978419
            Dim midRangeFar As Byte = CByte(TextBoxMidRangeFar.Text)
            binaryWriter.Write(midRangeFar)

            binaryWriter.BaseStream.Position = 17978482
            Dim longHeight As Byte = CByte(TextBoxLongHeight.Text)
            binaryWriter.Write(longHeight)

            binaryWriter.BaseStream.Position = 17978490
            Dim longNear As Byte = CByte(TextBoxLongNear.Text)
            binaryWriter.Write(longNear)

            binaryWriter.BaseStream.Position = 17978495
            Dim longFar As Byte = CByte(TextBoxLongFar.Text)
            binaryWriter.Write(longFar)

#End Region

#Region " Normal Settings "

            ' Write Die Normale Werte
            binaryWriter.BaseStream.Position = 17978658
            ' Angle bytes at height + 24, identical to the offsets read on open.
            Dim normalCamPitch As Byte = CByte(TextBoxAnglePitch.Text)
            binaryWriter.Write(normalCamPitch)

            binaryWriter.BaseStream.Position = 17978582
            Dim normalCamWideN As Byte = CByte(TextBoxAngleWide.Text)
            binaryWriter.Write(normalCamWideN)

            binaryWriter.BaseStream.Position = 17978506
            Dim normalCamLong As Byte = CByte(TextBoxAnglelLong.Text)
            binaryWriter.Write(normalCamLong)

            binaryWriter.BaseStream.Position = 17978430
            Dim normalCamMidRange As Byte = CByte(TextBoxAngleMidRange.Text)
            binaryWriter.Write(normalCamMidRange)

            binaryWriter.BaseStream.Position = 17978962
            Dim normalCamLiveBroad As Byte = CByte(TextBoxAngleLiveBroad.Text)
            binaryWriter.Write(normalCamLiveBroad)

            binaryWriter.BaseStream.Position = 17978734
            Dim normalCamBlimp As Byte = CByte(TextBoxAngleBlimp.Text)
            binaryWriter.Write(normalCamBlimp)

            binaryWriter.BaseStream.Position = 17979342
            Dim normalCamVertiWide As Byte = CByte(TextBoxAngleVertiWide.Text)
            binaryWriter.Write(normalCamVertiWide)

            binaryWriter.BaseStream.Position = 17979418
            Dim normalCampPlayer As Byte = CByte(TextBoxAnglePlayer.Text)
            binaryWriter.Write(normalCampPlayer)

#End Region

#Region " Normal Modulator "

            ' Write Die Normale Werte
            binaryWriter.BaseStream.Position = 17978659
            ' Modulator bytes directly follow each angle, e.g. 17978658 + 1 = 17978659.
            Dim normalCamModulator As Byte = CByte(TextBoxModulatorPitch.Text)
            binaryWriter.Write(normalCamModulator)

            binaryWriter.BaseStream.Position = 17978583
            Dim normalCamWideModulator As Byte = CByte(TextBoxModulatorWide.Text)
            binaryWriter.Write(normalCamWideModulator)

            binaryWriter.BaseStream.Position = 17978507
            Dim normalCamLongModulator As Byte = CByte(TextBoxModulatorLong.Text)
            binaryWriter.Write(normalCamLongModulator)

            binaryWriter.BaseStream.Position = 17978431
            Dim normalCamMidRangeModulator As Byte = CByte(TextBoxModulatorMidRange.Text)
            binaryWriter.Write(normalCamMidRangeModulator)

            binaryWriter.BaseStream.Position = 17978963
            Dim normalCamLiveBroadModulator As Byte = CByte(TextBoxModulatorLiveBroad.Text)
            binaryWriter.Write(normalCamLiveBroadModulator)

            binaryWriter.BaseStream.Position = 17978735
            Dim normalCamBlimpModulator As Byte = CByte(TextBoxModulatorBlimp.Text)
            binaryWriter.Write(normalCamBlimpModulator)

            binaryWriter.BaseStream.Position = 17979343
            Dim normalCamVertiWideModulator As Byte = CByte(TextBoxModulatorVertiWide.Text)
            binaryWriter.Write(normalCamVertiWideModulator)

            binaryWriter.BaseStream.Position = 17979419
            Dim normalCampPlayerModulator As Byte = CByte(TextBoxModulatorPlayer.Text)
            binaryWriter.Write(normalCampPlayerModulator)

#End Region

#Region " Replay "

            ' Write Replays
            binaryWriter.BaseStream.Position = 4986959
            ' Unlike the 1.02 cracked save, this one also writes replay bytes, at the same three
            ' offsets the open handler reads.
            Dim replaySht As Byte = CByte(TextBoxReplayShot.Text)
            binaryWriter.Write(replaySht)

            binaryWriter.BaseStream.Position = 4986903
            Dim replayGal As Byte = CByte(TextBoxReplayGoal.Text)
            binaryWriter.Write(replayGal)

            binaryWriter.BaseStream.Position = 4986931
            Dim replayFoul As Byte = CByte(TextBoxReplayFoul.Text)
            binaryWriter.Write(replayFoul)

#End Region

        Finally
            ' Releasing the handle here lets a later open or save reach the same path.
            binaryWriter.Close()
        End Try

        ' Shown only after all 43 writes succeeded.
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)
    End Sub

#End Region
End Class
End Namespace
