' Lets the user pick the game executable, reads camera, replay and blur settings from fixed byte
' offsets into per-setting text boxes, and then writes the values from a list box back into a byte
' table in that same file. The two load handlers run the same steps. Only the offsets of the
' camera records and of the written table differ, each &HC00 lower in the second handler, while
' the replay and blur offsets are the same. The text boxes hold the values for every camera type
' at once. The combo box handler and the Wide TextChanged handlers copy one type's values into the
' shared NumericUpDown editors, so a load has to happen before a selection shows real values. The
' remaining handlers open web sites or modal dialogs.
Imports PES2012CameraSettings
Imports System.IO.File
Imports System.Diagnostics
Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

#Region "Toolstrip Menu"

    ' **************************************************
    ' Dateioeffnung-Toolstrip if you click Load Pes2012.exe Original
    ' **************************************************
    Private Sub ToolStripOpen101Original_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen101Original.Click


        ' The dialog suggests the game executable's file name and shows only .exe files.
        ' Cancelling reaches the Else branch, which exits before any control is changed.
        Dim LoadEXE As New OpenFileDialog
        LoadEXE.Filter = "Bin-File (pes2012.exe)|*.exe"
        LoadEXE.FileName = "pes2012.exe"
        LoadEXE.Title = "Datei Öffnen"
        '
        If LoadEXE.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen path is kept in TextBoxPfad because the write-back further down reopens
            ' the file by this text rather than through the dialog.
            TextBoxPfad.Text = LoadEXE.FileName
            'quelle weiter unten http://www.tecchannel.de/development/tutorials/1767366/index.html
            Dim EXE As New System.IO.BinaryReader(LoadEXE.OpenFile, System.Text.Encoding.Default)
            ' Each read below sets Position and then reads one byte, except the blur value. A
            ' position past the end is allowed, but ReadByte then throws EndOfStreamException.
            ' That exception leaves through Finally, so none of the enabling steps after the Try
            ' run.
            Try

                'Camera Type Wide

                'NormalWideHeight original
                EXE.BaseStream.Position = &H112089E
                ' Each camera type is a record with a fixed layout: height at the record start,
                ' near at +8, far at +&HD, angle at +&H18 and modulator at +&H19. For example,
                ' Wide starts at &H112089E, so far is &H11208AB and angle is &H11208B6. The byte
                ' becomes decimal text through implicit conversion, so &H2D shows as "45".
                TextBoxNormalWideHeight.Text = EXE.ReadByte

                'NormalwideNear original
                EXE.BaseStream.Position = &H11208A6
                TextBoxNormalwideNear.Text = EXE.ReadByte

                'NormalWideFar original
                EXE.BaseStream.Position = &H11208AB
                TextBoxNormalWideFar.Text = EXE.ReadByte


                'Camra Type Blimp

                'NormalBlimpHeight original
                EXE.BaseStream.Position = &H1120936
                ' Blimp starts at &H1120936, which is &H98 (two record lengths of &H4C) after
                ' Wide. Near and far again sit at +8 and +&HD.
                TextBoxNormalBlimpHeight.Text = EXE.ReadByte

                'NormalBlimpNear original
                EXE.BaseStream.Position = &H112093E
                TextBoxNormalBlimpNear.Text = EXE.ReadByte

                'NormalBlimpFar original
                EXE.BaseStream.Position = &H1120943
                TextBoxNormalBlimpFar.Text = EXE.ReadByte

                'CameraTyp Pitch Side

                'PitchHeight original
                EXE.BaseStream.Position = &H11208EA
                ' Five records lie &H4C apart: Mid Range &H1120806, Long &H1120852, Wide
                ' &H112089E, Pitch Side &H11208EA and Blimp &H1120936. Pitch Side is the fourth of
                ' them.
                TextBoxPitchHeight.Text = EXE.ReadByte

                'PitchNear original
                EXE.BaseStream.Position = &H11208F2
                TextBoxPitchNear.Text = EXE.ReadByte

                'PitchFar original
                EXE.BaseStream.Position = &H11208F7
                TextBoxPitchFar.Text = EXE.ReadByte

                'Camera Type Vertical Wide
                'VertWideHeight original
                EXE.BaseStream.Position = &H1120B96
                ' Vertical Wide and Player form a second adjacent pair, since &H1120B96 + &H4C =
                ' &H1120BE2. Live Broadcasting at &H1120A1A lies between the two groups.
                TextBoxVertWideHeight.Text = EXE.ReadByte
                'VertWideNear original
                EXE.BaseStream.Position = &H1120B9E
                TextBoxVertWideNear.Text = EXE.ReadByte

                'VertWideFar original
                EXE.BaseStream.Position = &H1120BA3
                TextBoxVertWideFar.Text = EXE.ReadByte

                'Camera Type Player
                'PlayHeight original
                EXE.BaseStream.Position = &H1120BE2
                TextBoxPlayHeight.Text = EXE.ReadByte

                'PlayNear original
                EXE.BaseStream.Position = &H1120BEA
                TextBoxPlayNear.Text = EXE.ReadByte
                'PlayFar original
                EXE.BaseStream.Position = &H1120BEF
                TextBoxPlayFar.Text = EXE.ReadByte

                'Camera Type Live Broadcasting
                'LiveBroadHeight original
                EXE.BaseStream.Position = &H1120A1A
                ' Live Broadcasting uses the same layout: &H1120A1A + 8 = &H1120A22 for near and +
                ' &HD = &H1120A27 for far.
                TextBoxLiveBroadHeight.Text = EXE.ReadByte

                'LiveBroadNear original
                EXE.BaseStream.Position = &H1120A22
                TextBoxLiveBroadNear.Text = EXE.ReadByte
                'LiveBroadFar original
                EXE.BaseStream.Position = &H1120A27
                TextBoxLiveBroadFar.Text = EXE.ReadByte

                'Camera Type Mid Range
                'MidRangeHeight original
                EXE.BaseStream.Position = &H1120806
                TextBoxMidRangeHeight.Text = EXE.ReadByte

                'MidRangeNear original
                EXE.BaseStream.Position = &H112080E
                TextBoxMidRangeNear.Text = EXE.ReadByte
                'MidRangeFar original
                EXE.BaseStream.Position = &H1120813
                TextBoxMidRangeFar.Text = EXE.ReadByte

                'Camera Type Long
                'LongHeight original
                EXE.BaseStream.Position = &H1120852
                TextBoxLongHeight.Text = EXE.ReadByte

                'LongNear original
                EXE.BaseStream.Position = &H112085A
                TextBoxLongNear.Text = EXE.ReadByte
                'LongFar original
                EXE.BaseStream.Position = &H112085F
                TextBoxLongFar.Text = EXE.ReadByte

                'Camera angle type pitch
                ' AnglePitch original
                EXE.BaseStream.Position = &H1120902
                ' The angle sits at the record start plus &H18: &H11208EA + &H18 = &H1120902 for
                ' Pitch Side.
                TextBoxAnglePitch.Text = EXE.ReadByte

                'Camera angle type wide
                ' AngleWide original
                EXE.BaseStream.Position = &H11208B6
                TextBoxAngleWide.Text = EXE.ReadByte
                ' AngleLong original
                EXE.BaseStream.Position = &H112086A
                TextBoxAnglelLong.Text = EXE.ReadByte

                ' AngleMidRange original
                EXE.BaseStream.Position = &H112081E
                TextBoxAngleMidRange.Text = EXE.ReadByte

                ' AngleLiveBroad original
                EXE.BaseStream.Position = &H1120A32
                TextBoxAngleLiveBroad.Text = EXE.ReadByte

                ' AngleBlimp original
                EXE.BaseStream.Position = &H112094E
                TextBoxAngleBlimp.Text = EXE.ReadByte

                ' AngleVertiWide original
                EXE.BaseStream.Position = &H1120BAE
                TextBoxAngleVertiWide.Text = EXE.ReadByte

                ' AnglePlayer original
                EXE.BaseStream.Position = &H1120BFA
                TextBoxAnglePlayer.Text = EXE.ReadByte
                ' ModulatorPitch original
                EXE.BaseStream.Position = &H1120903
                ' Each modulator is the byte directly after the same record's angle, e.g.
                ' &H1120902 + 1 = &H1120903. A change to one offset therefore has to be matched in
                ' the other.
                TextBoxModulatorPitch.Text = EXE.ReadByte

                ' ModulatorWide  original
                EXE.BaseStream.Position = &H11208B7
                TextBoxModulatorWide.Text = EXE.ReadByte
                ' ModulatorLong original
                EXE.BaseStream.Position = &H112086B
                TextBoxModulatorLong.Text = EXE.ReadByte

                ' ModulatorMidRange original
                EXE.BaseStream.Position = &H112081F
                TextBoxModulatorMidRange.Text = EXE.ReadByte

                ' ModulatorLiveBroad original
                EXE.BaseStream.Position = &H1120A33
                TextBoxModulatorLiveBroad.Text = EXE.ReadByte

                ' ModulatorBlimp original
                EXE.BaseStream.Position = &H112094F
                TextBoxModulatorBlimp.Text = EXE.ReadByte

                '  ModulatorVertiWide original
                EXE.BaseStream.Position = &H1120BAF
                TextBoxModulatorVertiWide.Text = EXE.ReadByte

                'ModulatorPlayer original
                EXE.BaseStream.Position = &H1120BFB
                TextBoxModulatorPlayer.Text = EXE.ReadByte
                'replay shot Cameras --------------------------------------------------------
                'shot-cam
                EXE.BaseStream.Position = &H4C1E7F
                ' The replay offsets lie far below the camera records, and both load handlers use
                ' the same replay offsets.
                TextBoxReplayShot.Text = EXE.ReadByte
                'goal-cam
                EXE.BaseStream.Position = &H4C1E47
                TextBoxReplayGoal.Text = EXE.ReadByte
                'flag-cam
                EXE.BaseStream.Position = &H4C1E63
                TextBoxReplayFoul.Text = EXE.ReadByte
                'chance-cam
                EXE.BaseStream.Position = &H4C205D
                TextBoxReplayOffside.Text = EXE.ReadByte

                'DOF Effect 0x00EF020B
                EXE.BaseStream.Position = &HEF020B
                ' Unlike the other settings, the blur value is read as a four-byte little-endian
                ' Int32. It can therefore exceed 255, and it is negative when the top bit of the
                ' fourth byte is set.
                TextBoxBlurEffect.Text = EXE.ReadInt32

            Finally
                ' Closing in Finally releases the file before it is reopened for writing below.
                ' The file is also closed when a read throws.
                EXE.Close()
            End Try

        Else
            ' A cancelled dialog ends the handler here, so no menu item or group changes state.
            Exit Sub
        End If

        ' Records that the first layout was loaded. Both load items are disabled, so no second
        ' load can happen in this form, and only the matching save item is enabled.
        CheckBoxEXE110org.Checked = True
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        OpenEXECrackedToolStripMenuItem.Enabled = False
        SaveEXEOriginalToolStripMenuItem.Enabled = True
        ToolStripSave100Org.Enabled = False

        ' The editing groups and the angle control become usable only after every read succeeded,
        ' so their text boxes always hold loaded values.
        GroupBoxCameraTye.Enabled = True
        GroupBoxReplay.Enabled = True
        NumericUpDownCameraAngel.Enabled = True
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True

        ' The check box is set just above, so this block runs right after a load. It writes into
        ' the file that was just read.
        If CheckBoxEXE110org.Checked = True Then

            ' File.Open with FileMode.Open requires an existing file and opens it for reading and
            ' writing. It throws if the file is missing or cannot be opened for writing.
            Dim EXE As System.IO.BinaryWriter = New System.IO.BinaryWriter(System.IO.File.Open(Me.TextBoxPfad.Text, System.IO.FileMode.Open))
            Try
                Dim index As Integer = 0
                Dim i As Integer = 0
                Dim index3 As Byte

                ' finals is the last item index. An empty list gives -1, so the loop never runs
                ' and nothing is written.
                Dim finals As Integer = ListBoxPES12OriginalCameras.Items.Count - 1

                For index = 0 To finals

                    ' Selecting each item in turn makes SelectedIndex and Text refer to that item.
                    ' In a single-selection list, the last item is left selected when the loop
                    ' ends.
                    ListBoxPES12OriginalCameras.SetSelected(index, True)

                    ' The inner loop's bounds are equal, so it runs exactly once with i equal to
                    ' index.
                    For i = Me.ListBoxPES12OriginalCameras.SelectedIndex To Me.ListBoxPES12OriginalCameras.SelectedIndex
                        ' Each item is written as one byte at consecutive offsets. Item 0 goes to
                        ' &H11207B2, and item 3 goes to &H11207B5.
                        EXE.BaseStream.Position = (&H11207B2 + (i) * 1)
                        ' The item text is converted implicitly to Byte. Text that is not numeric
                        ' or falls outside 0–255 throws, which leaves the later items unwritten
                        ' while Finally still closes the writer.
                        index3 = Me.ListBoxPES12OriginalCameras.Text
                        EXE.Write(index3)
                    Next
                Next
            Finally
                ' Closing the writer flushes the bytes written above and releases the file.
                EXE.Close()
            End Try
        End If
        ' This status text is set only after both the read and the write-back finished without an
        ' exception.
        lblLoadGame.Text = "pes2012 EXE loaded ..."

    End Sub

    ' **************************************************
    ' Dateioeffnung-Toolstrip if you click Load Pes2012.exe Cracked
    ' **************************************************

    Private Sub ToolStripOpen101Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOpen101Cracked.Click

        ' Same dialog setup as the other load handler, so the two variants are told apart only by
        ' which menu item was clicked.
        Dim LoadEXE As New OpenFileDialog
        LoadEXE.Filter = "Bin-File (pes2012.exe)|*.exe"
        LoadEXE.FileName = "pes2012.exe"
        LoadEXE.Title = "Datei Öffnen"
        '
        If LoadEXE.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' As in the other handler, the write-back below reopens the file from this path.
            TextBoxPfad.Text = LoadEXE.FileName
            'quelle weiter unten http://www.tecchannel.de/development/tutorials/1767366/index.html
            Dim EXE As New System.IO.BinaryReader(LoadEXE.OpenFile, System.Text.Encoding.Default)
            Try

                'CameraTyp Normal - Visual Settings Camera Tab 4:8 Normal wide

                'NormalWideHeight original
                EXE.BaseStream.Position = &H111FC9E
                ' Every camera offset in this handler is &HC00 lower than its counterpart in the
                ' other one, e.g. &H112089E − &HC00 = &H111FC9E. The record layout is the same:
                ' near at +8, far at +&HD, angle at +&H18 and modulator at +&H19.
                TextBoxNormalWideHeight.Text = EXE.ReadByte

                'NormalwideNear original
                EXE.BaseStream.Position = &H111FCA6
                TextBoxNormalwideNear.Text = EXE.ReadByte

                'NormalWideFar original
                EXE.BaseStream.Position = &H111FCAB
                TextBoxNormalWideFar.Text = EXE.ReadByte


                'CameraTyp Blimp

                'NormalBlimpHeight original
                EXE.BaseStream.Position = &H111FD36
                TextBoxNormalBlimpHeight.Text = EXE.ReadByte

                'NormalBlimpNear original
                EXE.BaseStream.Position = &H111FD3E
                TextBoxNormalBlimpNear.Text = EXE.ReadByte

                'NormalBlimpFar original
                EXE.BaseStream.Position = &H111FD43
                TextBoxNormalBlimpFar.Text = EXE.ReadByte

                'CameraTyp Pitchlevel Side

                'PitchHeight original
                EXE.BaseStream.Position = &H111FCEA
                ' The Pitch Side record here starts at &H111FCEA, which is &H4C after Wide at
                ' &H111FC9E. The record spacing matches the other handler.
                TextBoxPitchHeight.Text = EXE.ReadByte

                'PitchNear original
                EXE.BaseStream.Position = &H111FCF2
                TextBoxPitchNear.Text = EXE.ReadByte

                'PitchFar original
                EXE.BaseStream.Position = &H111FCF7
                TextBoxPitchFar.Text = EXE.ReadByte

                'VertWideHeight original
                EXE.BaseStream.Position = &H111FF96
                TextBoxVertWideHeight.Text = EXE.ReadByte
                'VertWideNear original
                EXE.BaseStream.Position = &H111FF9E
                TextBoxVertWideNear.Text = EXE.ReadByte

                'VertWideFar original
                EXE.BaseStream.Position = &H111FFA3
                TextBoxVertWideFar.Text = EXE.ReadByte

                'PlayHeight original
                EXE.BaseStream.Position = &H111FFE2
                TextBoxPlayHeight.Text = EXE.ReadByte

                'PlayNear original
                EXE.BaseStream.Position = &H111FFEA
                TextBoxPlayNear.Text = EXE.ReadByte
                'PlayFar original
                EXE.BaseStream.Position = &H111FFEF
                TextBoxPlayFar.Text = EXE.ReadByte

                'LiveBroadHeight original
                EXE.BaseStream.Position = &H111FE1A
                TextBoxLiveBroadHeight.Text = EXE.ReadByte

                'LiveBroadNear original
                EXE.BaseStream.Position = &H111FE22
                TextBoxLiveBroadNear.Text = EXE.ReadByte
                'LiveBroadFar original
                EXE.BaseStream.Position = &H111FE27
                TextBoxLiveBroadFar.Text = EXE.ReadByte

                'MidRangeHeight original
                EXE.BaseStream.Position = &H111FC06
                TextBoxMidRangeHeight.Text = EXE.ReadByte

                'MidRangeNear original
                EXE.BaseStream.Position = &H111FC0E
                TextBoxMidRangeNear.Text = EXE.ReadByte
                'MidRangeFar original
                EXE.BaseStream.Position = &H111FC13
                TextBoxMidRangeFar.Text = EXE.ReadByte

                'LongHeight original
                EXE.BaseStream.Position = &H111FC52
                TextBoxLongHeight.Text = EXE.ReadByte

                'LongNear original
                EXE.BaseStream.Position = &H111FC5A
                TextBoxLongNear.Text = EXE.ReadByte
                'LongFar original
                EXE.BaseStream.Position = &H111FC5F
                TextBoxLongFar.Text = EXE.ReadByte

                ' AnglePitch original
                EXE.BaseStream.Position = &H111FD02
                ' Angle and modulator are at +&H18 and +&H19 of each record: &H111FCEA + &H18 =
                ' &H111FD02.
                TextBoxAnglePitch.Text = EXE.ReadByte
                ' AngleWide original
                EXE.BaseStream.Position = &H111FCB6
                TextBoxAngleWide.Text = EXE.ReadByte
                ' AngleLong original
                EXE.BaseStream.Position = &H111FC6A
                TextBoxAnglelLong.Text = EXE.ReadByte

                ' AngleMidRange original
                EXE.BaseStream.Position = &H111FC1E
                TextBoxAngleMidRange.Text = EXE.ReadByte

                ' AngleLiveBroad original
                EXE.BaseStream.Position = &H111FE32
                TextBoxAngleLiveBroad.Text = EXE.ReadByte

                ' AngleBlimp original
                EXE.BaseStream.Position = &H111FD4E
                TextBoxAngleBlimp.Text = EXE.ReadByte

                ' AngleVertiWide original
                EXE.BaseStream.Position = &H111FFAE
                TextBoxAngleVertiWide.Text = EXE.ReadByte

                ' AnglePlayer original
                EXE.BaseStream.Position = &H111FFFA
                TextBoxAnglePlayer.Text = EXE.ReadByte
                ' ModulatorPitch original
                EXE.BaseStream.Position = &H111FD03
                TextBoxModulatorPitch.Text = EXE.ReadByte

                ' ModulatorWide  original
                EXE.BaseStream.Position = &H111FCB7
                TextBoxModulatorWide.Text = EXE.ReadByte
                ' ModulatorLong original
                EXE.BaseStream.Position = &H111FC6B
                TextBoxModulatorLong.Text = EXE.ReadByte

                ' ModulatorMidRange original
                EXE.BaseStream.Position = &H111FC1F
                TextBoxModulatorMidRange.Text = EXE.ReadByte

                ' ModulatorLiveBroad original
                EXE.BaseStream.Position = &H111FE33
                TextBoxModulatorLiveBroad.Text = EXE.ReadByte

                ' ModulatorBlimp original
                EXE.BaseStream.Position = &H111FD4F
                TextBoxModulatorBlimp.Text = EXE.ReadByte

                '  ModulatorVertiWide original
                EXE.BaseStream.Position = &H111FFAF
                TextBoxModulatorVertiWide.Text = EXE.ReadByte

                'ModulatorPlayer original
                EXE.BaseStream.Position = &H111FFFB
                TextBoxModulatorPlayer.Text = EXE.ReadByte

                'replay shot Cameras --------------------------------------------------------
                'shot-cam
                EXE.BaseStream.Position = &H4C1E7F
                ' These replay offsets are identical to those in the first load handler, since
                ' only the camera records shift between the two layouts.
                TextBoxReplayShot.Text = EXE.ReadByte
                'goal-cam
                EXE.BaseStream.Position = &H4C1E47
                TextBoxReplayGoal.Text = EXE.ReadByte
                'flag-cam
                EXE.BaseStream.Position = &H4C1E63
                TextBoxReplayFoul.Text = EXE.ReadByte
                'chance-cam
                EXE.BaseStream.Position = &H4C205D
                TextBoxReplayOffside.Text = EXE.ReadByte


                'DOF Effect 0x00EF020B
                EXE.BaseStream.Position = &HEF020B
                ' The blur value is again a four-byte Int32 at the same offset as in the other
                ' handler.
                TextBoxBlurEffect.Text = EXE.ReadInt32

            Finally
                ' The reader is closed before the writer below reopens the same path.
                EXE.Close()
            End Try

        Else
            ' Cancelling leaves every control as it was.
            Exit Sub
        End If
        '--------------------------------------------------



        CheckBoxEXE110cracked.Checked = True
        ' Both load items are disabled and the save item for this variant is enabled, mirroring
        ' the first handler with the other check box and save items.
        OpenEXECrackedToolStripMenuItem.Enabled = False
        OpenEXEOriginalToolStripMenuItem.Enabled = False
        SaveEXECrackedToolStripMenuItem.Enabled = True
        ToolStripSave100Cracked.Enabled = False
        ' The editing controls are enabled only after all reads succeeded.
        GroupBoxCameraTye.Enabled = True
        NumericUpDownCameraAngel.Enabled = True


        ' Backup and restore become available once a file path is known in TextBoxPfad.
        RestorePES2012CameraToolStripMenuItem.Enabled = True
        BackupPES2012exeToolStripMenuItem.Enabled = True

        ' This runs right after the check box above is set. It writes into the file just read.
        If CheckBoxEXE110cracked.Checked = True Then
            ' The file is reopened by path for reading and writing. It must exist and be writable,
            ' or the open throws before the Try.
            Dim EXE As System.IO.BinaryWriter = New System.IO.BinaryWriter(System.IO.File.Open(Me.TextBoxPfad.Text, System.IO.FileMode.Open))
            Try
                Dim index As Integer = 0
                Dim i As Integer = 0
                Dim index3 As Byte

                ' The same list box supplies the bytes as in the other handler. Only the base
                ' offset of the table differs.
                Dim finals As Integer = ListBoxPES12OriginalCameras.Items.Count - 1

                For index = 0 To finals

                    ListBoxPES12OriginalCameras.SetSelected(index, True)

                    For i = Me.ListBoxPES12OriginalCameras.SelectedIndex To Me.ListBoxPES12OriginalCameras.SelectedIndex
                        ' &H111FBB2 is &HC00 below &H11207B2, the same shift as the camera
                        ' records. Item i goes to &H111FBB2 + i.
                        EXE.BaseStream.Position = (&H111FBB2 + (i) * 1)
                        ' Implicit conversion to Byte throws for text that is not numeric or lies
                        ' outside 0–255. The writer is still closed in Finally.
                        index3 = Me.ListBoxPES12OriginalCameras.Text
                        EXE.Write(index3)
                    Next
                Next
            Finally
                EXE.Close()
            End Try
        End If
        ' This status text is reached only if the read and the write-back both completed.
        lblLoadGame.Text = "pes2012 cracked EXE loaded ..."

    End Sub
#End Region

#Region "Toolstrip  Menu 1.0.0.2"





    Private Sub PesonlinedeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesonlinedeToolStripMenuItem.Click
        ' Process.Start with a URL string hands it to the system's default handler, usually the
        ' browser, and does not wait for it.
        Process.Start("http://www.pes-online.de")
    End Sub

    Private Sub PescornernetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PescornernetToolStripMenuItem.Click
        ' Same pattern as above: the site opens in the default handler.
        Process.Start("http://pescorner.net")
    End Sub

    Private Sub ModdingwaycomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModdingwaycomToolStripMenuItem.Click
        ' Same pattern: the link opens externally, and the form keeps no reference to the started
        ' process.
        Process.Start("http://moddingway.com")
    End Sub

    ''' <summary>
    ''' Shows the About form modally, so this form is blocked until that form closes.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        'den neue About-Dialog aufrufen und anzeigen: ShowDialog()
        about.ShowDialog()

    End Sub

    Private Sub ReadmeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadmeToolStripMenuItem.Click
        ' Shows the readme form modally, like the About item.
        readme.ShowDialog()

    End Sub

#End Region


    '****************************************************
    'PES2012 CameraSettings and NumericUpDown read in option code and save to NunericUpDown Inputbox. Insert the single Value to the Textbox
    '***************************************************
    Private Sub ComboBoxCamera_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCamera.SelectedIndexChanged

        'PES2012 Camera types e.g. Wide - Blimp etc
        If ComboBoxCamera.Text = "Camera Type: Wide" Then

            ' The captions are compared as exact strings, so renaming a combo item without
            ' changing the matching string here stops that branch from ever firing. Text that
            ' matches no caption leaves the editors unchanged. Values are copied as text from the
            ' text boxes filled at load, so before a load the editors receive whatever those text
            ' boxes hold.
            NumericUpDownHeight.Text = TextBoxNormalWideHeight.Text
            NumericUpDownNearSide.Text = TextBoxNormalwideNear.Text
            NumericUpDownFarSide.Text = TextBoxNormalWideFar.Text
            'PES2012 Camera Angle normal wide
            NumericUpDownCameraAngel.Text = TextBoxAngleWide.Text
            ' Angle and modulator go to their own editors, so all five editors show one camera
            ' type at a time.
            NumericUpDownCameraModulator.Text = TextBoxModulatorWide.Text
        End If
        'PES2012 Camera types e.g. Wide - Blimp etc
        If ComboBoxCamera.Text = "Camera Type: Blimp" Then

            ' The same five-way copy, taken from the Blimp text boxes.
            NumericUpDownHeight.Text = TextBoxNormalBlimpHeight.Text
            NumericUpDownNearSide.Text = TextBoxNormalBlimpNear.Text
            NumericUpDownFarSide.Text = TextBoxNormalBlimpFar.Text
            'PES2012 Camera Angle blimp
            NumericUpDownCameraAngel.Text = TextBoxAngleBlimp.Text
            NumericUpDownCameraModulator.Text = TextBoxModulatorBlimp.Text

        End If
        'PES2012 Camera types e.g. Pitchlevel Side - Side etc
        If ComboBoxCamera.Text = "Camera Type: Pitch Side" Then

            ' The same copy, taken from the Pitch Side text boxes.
            NumericUpDownHeight.Text = TextBoxPitchHeight.Text
            NumericUpDownNearSide.Text = TextBoxPitchNear.Text
            NumericUpDownFarSide.Text = TextBoxPitchFar.Text
            'PES2012 Camera Angle pitch side
            NumericUpDownCameraAngel.Text = TextBoxAnglePitch.Text
            NumericUpDownCameraModulator.Text = TextBoxModulatorPitch.Text
        End If
        'PES2012 Camera types e.g. Vertical Wide etc
        If ComboBoxCamera.Text = "Camera Type: Vertical Wide" Then

            ' The same copy, taken from the Vertical Wide text boxes.
            NumericUpDownHeight.Text = TextBoxVertWideHeight.Text
            NumericUpDownNearSide.Text = TextBoxVertWideNear.Text
            NumericUpDownFarSide.Text = TextBoxVertWideFar.Text
            'PES2012 Camera Angle vertical wide
            NumericUpDownCameraAngel.Text = TextBoxAngleVertiWide.Text
            NumericUpDownCameraModulator.Text = TextBoxModulatorVertiWide.Text
        End If
        'PES2012 Camera types e.g. Player etc
        If ComboBoxCamera.Text = "Camera Type: Player" Then

            ' The same copy, taken from the Player text boxes.
            NumericUpDownHeight.Text = TextBoxPlayHeight.Text
            NumericUpDownNearSide.Text = TextBoxPlayNear.Text
            NumericUpDownFarSide.Text = TextBoxPlayFar.Text
            'PES2012 Camera Angle player
            NumericUpDownCameraAngel.Text = TextBoxAnglePlayer.Text
            NumericUpDownCameraModulator.Text = TextBoxModulatorPlayer.Text
        End If
        'PES2012 Camera types e.g. Liveboard etc
        If ComboBoxCamera.Text = "Camera Type: Live Broadcasting" Then

            ' The same copy, taken from the Live Broadcasting text boxes.
            NumericUpDownHeight.Text = TextBoxLiveBroadHeight.Text
            NumericUpDownNearSide.Text = TextBoxLiveBroadNear.Text
            NumericUpDownFarSide.Text = TextBoxLiveBroadFar.Text
            'PES2012 Camera Angle live broadcasting
            NumericUpDownCameraAngel.Text = TextBoxAngleLiveBroad.Text
            NumericUpDownCameraModulator.Text = TextBoxModulatorLiveBroad.Text
        End If
        'PES2012 Camera types e.g. Mid Range etc
        If ComboBoxCamera.Text = "Camera Type: Mid Range" Then

            ' The same copy, taken from the Mid Range text boxes.
            NumericUpDownHeight.Text = TextBoxMidRangeHeight.Text
            NumericUpDownNearSide.Text = TextBoxMidRangeNear.Text
            NumericUpDownFarSide.Text = TextBoxMidRangeFar.Text
            'PES2012 Camera Angle mid range
            NumericUpDownCameraAngel.Text = TextBoxAngleMidRange.Text
            NumericUpDownCameraModulator.Text = TextBoxModulatorMidRange.Text
        End If
        'PES2012 Camera types e.g. Long etc
        If ComboBoxCamera.Text = "Camera Type: Long" Then

            ' The same copy, taken from the Long text boxes. The angle text box name is used
            ' exactly as declared.
            NumericUpDownHeight.Text = TextBoxLongHeight.Text
            NumericUpDownNearSide.Text = TextBoxLongNear.Text
            NumericUpDownFarSide.Text = TextBoxLongFar.Text
            'PES2012 Camera Angle long
            NumericUpDownCameraAngel.Text = TextBoxAnglelLong.Text
            NumericUpDownCameraModulator.Text = TextBoxModulatorLong.Text
        End If

    End Sub
#Region "Stelletext"

    '****************************************************
    'PES2012 CameraSettings only read original value in option code when entered
    '***************************************************

    Private Sub TextBoxNormalWideHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNormalWideHeight.TextChanged
        'Camera Type Wide normal Mode
        If ComboBoxCamera.Text = "Camera Type: Wide" Then
            ' Keeps the height editor in step whenever the Wide height text box changes, for
            ' example during a load, but only while Wide is selected. Other camera types have no
            ' such handlers, so their editors refresh only when the combo selection changes.
            NumericUpDownHeight.Text = TextBoxNormalWideHeight.Text
        End If
    End Sub

    ''' <summary>
    ''' Same sync rule for the Wide near value.
    ''' </summary>
    Private Sub TextBoxNormalwideNear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNormalwideNear.TextChanged
        'Camera Type Wide normal Mode
        If ComboBoxCamera.Text = "Camera Type: Wide" Then
            ' The near value is copied as text, the same way the combo handler copies it.
            NumericUpDownNearSide.Text = TextBoxNormalwideNear.Text
        End If
    End Sub
    ''' <summary>
    ''' Same sync rule for the Wide far value.
    ''' </summary>
    Private Sub TextBoxNormalWideFar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNormalWideFar.TextChanged
        'Camera Type Wide normal Mode
        If ComboBoxCamera.Text = "Camera Type: Wide" Then
            ' Only these three Wide values are mirrored on change. The Wide angle and modulator
            ' are not.
            NumericUpDownFarSide.Text = TextBoxNormalWideFar.Text
        End If
    End Sub

    '****************************************************
    'PES2012 Importfeature Cameras from PES2010 via Checkbox
    '***************************************************

    Private Sub CheckBoximportPES10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoximportPES10.CheckedChanged
        ' CheckedChanged fires on both checking and unchecking, so the modal import dialog opens
        ' each time the box is toggled.
        pes2010_Cameras.ShowDialog()
    End Sub


    Private Sub CheckBoximportPES11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoximportPES11.CheckedChanged
        ' Same toggle behaviour as the other import check box. Each change opens this dialog
        ' modally.
        pes2011_Cameras.ShowDialog()

    End Sub

#End Region

End Class
End Namespace
