' Loads camera parameters from a chosen executable into a set of text boxes, lets the user edit
' one camera at a time through shared spinners, and copies those edits back into the same text
' boxes. The open handler reads single bytes at fixed offsets, picking one of two offset layouts
' from checkboxes, and then unlocks the editing controls. Picking a camera in the combo box copies
' that camera's text boxes into the Height, Near and Far spinners, and Accept copies the spinners
' back. The text boxes are the in-memory store between loading and editing, so Accept only means
' something after a load has filled them.
Imports System.IO

Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the user opens an executable. It fills the text boxes from one or both offset
    ''' layouts and then enables the editing controls.
    ''' </summary>
    Private Sub OpenEXEToolStripMenuItemcracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenEXEToolStripMenuItemcracked.Click
        Dim openFileDialog1 As New OpenFileDialog()
        ' The filter shows only .exe files, and the file name is preset to the expected
        ' executable.
        openFileDialog1.Filter = "Bin-File (pes2011.exe)|*.exe"
        openFileDialog1.FileName = "pes2011.exe"
        openFileDialog1.Title = "Datei Öffnen"
        ' If the dialog is cancelled, nothing is read and every control keeps its current state.
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TextBoxPfad.Text = openFileDialog1.FileName
            ' And evaluates both operands. If both layout checkboxes are ticked along with
            ' CheckBoxEXECrack, both blocks run and the second one overwrites every text box the
            ' first one filled.
            If CheckBoxEXECrack.Checked = True And CheckBoxEXEnon10Load.Checked = True Then

                ' OpenFile gives a read-only stream. The encoding argument has no effect here
                ' because only ReadByte is called, which reads raw bytes.
                Dim br = New BinaryReader(openFileDialog1.OpenFile(), System.Text.Encoding.Default)
                Try

                    ' Position is set before every read because ReadByte moves it forward by one,
                    ' and the fields are not contiguous.
                    br.BaseStream.Position = 16439842UI
                    ' The Byte is converted implicitly to its decimal string, so a byte of 45
                    ' shows as "45". Every field therefore holds a value from 0 to 255.
                    TextBoxNormalCloseHeight.Text = br.ReadByte()
                    br.BaseStream.Position = 16439850UI
                    TextBoxNormalCloseNear.Text = br.ReadByte()
                    br.BaseStream.Position = 16439855UI
                    TextBoxNormalCloseFar.Text = br.ReadByte()

                    ' Each camera has its Height, then Near 8 bytes later and Far 13
                    ' bytes later, as in 16439878, 16439886, 16439891. The next camera starts 36 bytes
                    ' on, at 16439914.
                    br.BaseStream.Position = 16439878UI
                    TextBoxNormalMediumHeight.Text = br.ReadByte()
                    br.BaseStream.Position = 16439886UI
                    TextBoxNormalMediumNear.Text = br.ReadByte()
                    br.BaseStream.Position = 16439891UI
                    TextBoxNormalMediumFar.Text = br.ReadByte()

                    br.BaseStream.Position = 16439914UI
                    TextBoxNormalLongHeight.Text = br.ReadByte()
                    br.BaseStream.Position = 16439922UI
                    TextBoxNormalLongNear.Text = br.ReadByte()
                    br.BaseStream.Position = 16439927UI
                    TextBoxNormalLongFar.Text = br.ReadByte()

                    ' Wide follows the same 36-byte step: 16439914 + 36 = 16439950.
                    br.BaseStream.Position = 16439950UI
                    TextBoxWideHeight.Text = br.ReadByte()
                    br.BaseStream.Position = 16439958UI
                    TextBoxWideNear.Text = br.ReadByte()
                    br.BaseStream.Position = 16439963UI
                    TextBoxWideFar.Text = br.ReadByte()

                    ' Broadcasting 1 sits 72 bytes after Wide (16440022 - 16439950), so one
                    ' 36-byte slot between them is not read.
                    br.BaseStream.Position = 16440022UI
                    TextBoxTV1Height.Text = br.ReadByte()
                    br.BaseStream.Position = 16440030UI
                    TextBoxTV1Near.Text = br.ReadByte()
                    br.BaseStream.Position = 16440035UI
                    TextBoxTV1Far.Text = br.ReadByte()

                    ' Broadcasting 2 is 32 bytes after Broadcasting 1, and only its height byte is
                    ' read.
                    br.BaseStream.Position = 16440054UI
                    TextBoxTV2Height.Text = br.ReadByte()

                    ' Vertical Wide lies 220 bytes past Broadcasting 2 (16440274 - 16440054),
                    ' while Player then returns to the 36-byte step (16440310).
                    br.BaseStream.Position = 16440274UI
                    TextBoxVWideHeight.Text = br.ReadByte()
                    br.BaseStream.Position = 16440282UI
                    TextBoxVWideNear.Text = br.ReadByte()
                    br.BaseStream.Position = 16440287UI
                    TextBoxVWideFar.Text = br.ReadByte()

                    br.BaseStream.Position = 16440310UI
                    TextBoxPlayerHeight.Text = br.ReadByte()
                    br.BaseStream.Position = 16440318UI
                    TextBoxPlayerNear.Text = br.ReadByte()
                    br.BaseStream.Position = 16440323UI
                    TextBoxPlayerFar.Text = br.ReadByte()

                    ' The penalty and angle offsets are the same in both layouts, and are those the
                    ' save writes. Only the camera block moves.
                    br.BaseStream.Position = 19018277UI
                    TextBoxPenaltyManuallyFar.Text = br.ReadByte()
                    br.BaseStream.Position = 19018281UI
                    TextBoxPenaltyManuallyNear.Text = br.ReadByte()

                    ' The camera angle is a single byte read from a separate region, far below the
                    ' camera block.
                    br.BaseStream.Position = 10687593UI
                    TextBoxAngel1.Text = br.ReadByte()

                Finally
                    ' Finally closes the reader and its stream even if a read past the end of a
                    ' short file throws EndOfStreamException. That exception still escapes the
                    ' handler, so the enabling steps below are skipped.
                    br.Close()
                End Try
            End If
            If CheckBoxEXECrack.Checked = True And CheckBoxEXEnon11Load.Checked = True Then

                ' A fresh stream is opened for this layout, because the first reader closed its
                ' own stream.
                Dim br11 = New BinaryReader(openFileDialog1.OpenFile(), System.Text.Encoding.Default)
                Try

                    ' The same pattern holds here: Near at Height + 8, Far at Height + 13, and cameras
                    ' 36 bytes apart. Each offset is 2656 lower than in the other block (16439842 -
                    ' 16437186 = 2656).
                    br11.BaseStream.Position = 16437186UI
                    TextBoxNormalCloseHeight.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437194UI
                    TextBoxNormalCloseNear.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437199UI
                    TextBoxNormalCloseFar.Text = br11.ReadByte()

                    br11.BaseStream.Position = 16437222UI
                    TextBoxNormalMediumHeight.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437230UI
                    TextBoxNormalMediumNear.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437235UI
                    TextBoxNormalMediumFar.Text = br11.ReadByte()

                    br11.BaseStream.Position = 16437258UI
                    TextBoxNormalLongHeight.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437266UI
                    TextBoxNormalLongNear.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437271UI
                    TextBoxNormalLongFar.Text = br11.ReadByte()

                    br11.BaseStream.Position = 16437294UI
                    TextBoxWideHeight.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437302UI
                    TextBoxWideNear.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437307UI
                    TextBoxWideFar.Text = br11.ReadByte()

                    br11.BaseStream.Position = 16437366UI
                    TextBoxTV1Height.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437374UI
                    TextBoxTV1Near.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437379UI
                    TextBoxTV1Far.Text = br11.ReadByte()

                    br11.BaseStream.Position = 16437398UI
                    ' As in the other layout, Broadcasting 2 has only a height here, at 16437366 +
                    ' 32.
                    TextBoxTV2Height.Text = br11.ReadByte()

                    br11.BaseStream.Position = 16437618UI
                    TextBoxVWideHeight.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437626UI
                    TextBoxVWideNear.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437631UI
                    TextBoxVWideFar.Text = br11.ReadByte()

                    br11.BaseStream.Position = 16437654UI
                    TextBoxPlayerHeight.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437662UI
                    TextBoxPlayerNear.Text = br11.ReadByte()
                    br11.BaseStream.Position = 16437667UI
                    TextBoxPlayerFar.Text = br11.ReadByte()

                    ' These three reads use the same offsets as the first block, so both layouts
                    ' fill the penalty and angle boxes identically.
                    br11.BaseStream.Position = 19018277UI
                    TextBoxPenaltyManuallyFar.Text = br11.ReadByte()
                    br11.BaseStream.Position = 19018281UI
                    TextBoxPenaltyManuallyNear.Text = br11.ReadByte()

                    br11.BaseStream.Position = 10687593UI
                    TextBoxAngel1.Text = br11.ReadByte()

                Finally
                    ' Closing here mirrors the first block and ensures that neither reader holds
                    ' the file open after loading.
                    br11.Close()
                End Try
            End If
            ' This runs whenever the dialog returns OK, even when neither layout block ran. In
            ' that case the editors unlock over text boxes that were never filled from the file.
            NumericUpDownHeight.Enabled = True
            NumericUpDownNearSide.Enabled = True
            NumericUpDownFarSide.Enabled = True
            NumericUpDownCameraAngel.Enabled = True
            ButtonAccept.Enabled = True
            ComboBoxCameraType.Enabled = True
            SaveEXEToolStripMenuItemcracked.Enabled = True
            CheckBoxLoadEXE.Checked = True
            ' GroupBoxSelect is disabled after loading, so the layout checkboxes cannot change
            ' while values from one layout are being edited.
            GroupBoxSelect.Enabled = False
            GroupBoxPenalty.Enabled = True
            GroupBoxKickOffCinematics.Enabled = True
            CheckBoxSetAngel.Enabled = True
            GroupBoxPES2010.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Writes the spinner values back into the text boxes of the camera named in the combo box,
    ''' plus the penalty and angle values.
    ''' </summary>
    Private Sub ButtonAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAccept.Click
        ' Each test compares the combo text exactly. Text that matches no camera name updates no
        ' camera, but the penalty and angle steps below still run.
        If ComboBoxCameraType.Text = "Normal Close" Then
            TextBoxNormalCloseHeight.Text = NumericUpDownHeight.Text
            TextBoxNormalCloseNear.Text = NumericUpDownNearSide.Text
            TextBoxNormalCloseFar.Text = NumericUpDownFarSide.Text
        End If
        If ComboBoxCameraType.Text = "Normal Medium" Then
            TextBoxNormalMediumHeight.Text = NumericUpDownHeight.Text
            TextBoxNormalMediumNear.Text = NumericUpDownNearSide.Text
            TextBoxNormalMediumFar.Text = NumericUpDownFarSide.Text
        End If
        If ComboBoxCameraType.Text = "Normal Long" Then
            TextBoxNormalLongHeight.Text = NumericUpDownHeight.Text
            TextBoxNormalLongNear.Text = NumericUpDownNearSide.Text
            TextBoxNormalLongFar.Text = NumericUpDownFarSide.Text
        End If
        If ComboBoxCameraType.Text = "Wide" Then
            TextBoxWideHeight.Text = NumericUpDownHeight.Text
            TextBoxWideNear.Text = NumericUpDownNearSide.Text
            TextBoxWideFar.Text = NumericUpDownFarSide.Text
        End If
        If ComboBoxCameraType.Text = "Broadcasting 1" Then
            TextBoxTV1Height.Text = NumericUpDownHeight.Text
            TextBoxTV1Near.Text = NumericUpDownNearSide.Text
            TextBoxTV1Far.Text = NumericUpDownFarSide.Text
        End If
        ' Broadcasting 2 stores only a height, matching the single byte the load reads for it. Its
        ' Near and Far spinners are blank and disabled.
        If ComboBoxCameraType.Text = "Broadcasting 2" Then
            TextBoxTV2Height.Text = NumericUpDownHeight.Text
        End If
        If ComboBoxCameraType.Text = "Vertical Wide" Then
            TextBoxVWideHeight.Text = NumericUpDownHeight.Text
            TextBoxVWideNear.Text = NumericUpDownNearSide.Text
            TextBoxVWideFar.Text = NumericUpDownFarSide.Text
        End If
        If ComboBoxCameraType.Text = "Player" Then
            TextBoxPlayerHeight.Text = NumericUpDownHeight.Text
            TextBoxPlayerNear.Text = NumericUpDownNearSide.Text
            TextBoxPlayerFar.Text = NumericUpDownFarSide.Text
        End If
        ' NumericUpDownPenaltyManualyHeight goes to TextBoxPenaltyManuallyNear, which was read
        ' from 18993633 (DVD). NumericUpDownPenaltyManualyNear goes to TextBoxPenaltyManuallyFar,
        ' which was read from 18993629. This matches how the load step filled them.
        If RadioButtonPenaltyManually.Checked = True Then
            TextBoxPenaltyManuallyNear.Text = NumericUpDownPenaltyManualyHeight.Text
            TextBoxPenaltyManuallyFar.Text = NumericUpDownPenaltyManualyNear.Text
        End If
        ' The angle box is overwritten on every Accept, whether or not CheckBoxSetAngel is ticked.
        TextBoxAngel1.Text = NumericUpDownCameraAngel.Text
        ' Confirms that only the text boxes changed; the file on disk is untouched by this
        ' handler.
        MessageBox.Show("Camera Settings changed..." & vbLf & "Do not forget to save your EXE to apply the change !", "Done...", System.Windows.Forms.MessageBoxButtons.OK)
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' ShowDialog blocks this form until the about form closes.
        My.Forms.about.ShowDialog()
    End Sub
    Private Sub PesonlinedeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesonlinedeToolStripMenuItem.Click
        ' Process.Start on a web address opens it in the default browser.
        System.Diagnostics.Process.Start("http://www.pes-online.de")
    End Sub
    Private Sub ModdingwaycomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModdingwaycomToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.moddingway.com")
    End Sub
    Private Sub ReadMeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadMeToolStripMenuItem.Click
        ' The readme path is built from the application's startup folder, so it depends on a docs
        ' folder sitting next to the executable.
        System.Diagnostics.Process.Start(Application.StartupPath & "\docs\Readme.txt")
    End Sub
    ''' <summary>
    ''' Loads the chosen camera's stored values into the shared spinners so they can be edited.
    ''' </summary>
    Private Sub ComboBoxCameraType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCameraType.SelectedIndexChanged
        ' Near and Far follow the Height spinner again after Broadcasting 2 disabled them.
        NumericUpDownNearSide.Enabled = NumericUpDownHeight.Enabled
        NumericUpDownFarSide.Enabled = NumericUpDownHeight.Enabled
        ' As in Accept, exact text matches pick the camera. An unmatched name leaves the spinners
        ' showing the previous camera.
        If ComboBoxCameraType.Text = "Normal Close" Then
            NumericUpDownHeight.Text = TextBoxNormalCloseHeight.Text
            NumericUpDownNearSide.Text = TextBoxNormalCloseNear.Text
            NumericUpDownFarSide.Text = TextBoxNormalCloseFar.Text
        End If
        If ComboBoxCameraType.Text = "Normal Medium" Then
            NumericUpDownHeight.Text = TextBoxNormalMediumHeight.Text
            NumericUpDownNearSide.Text = TextBoxNormalMediumNear.Text
            NumericUpDownFarSide.Text = TextBoxNormalMediumFar.Text
        End If
        If ComboBoxCameraType.Text = "Normal Long" Then
            NumericUpDownHeight.Text = TextBoxNormalLongHeight.Text
            NumericUpDownNearSide.Text = TextBoxNormalLongNear.Text
            NumericUpDownFarSide.Text = TextBoxNormalLongFar.Text
        End If
        If ComboBoxCameraType.Text = "Wide" Then
            NumericUpDownHeight.Text = TextBoxWideHeight.Text
            NumericUpDownNearSide.Text = TextBoxWideNear.Text
            NumericUpDownFarSide.Text = TextBoxWideFar.Text
        End If
        If ComboBoxCameraType.Text = "Broadcasting 1" Then
            NumericUpDownHeight.Text = TextBoxTV1Height.Text
            NumericUpDownNearSide.Text = TextBoxTV1Near.Text
            NumericUpDownFarSide.Text = TextBoxTV1Far.Text
        End If
        If ComboBoxCameraType.Text = "Broadcasting 2" Then
            NumericUpDownHeight.Text = TextBoxTV2Height.Text
            ' The Near and Far spinners are blanked because Broadcasting 2 has no stored Near or
            ' Far values.
            NumericUpDownNearSide.Text = ""
            NumericUpDownFarSide.Text = ""
            NumericUpDownFarSide.Enabled = False
            NumericUpDownNearSide.Enabled = False
        End If
        If ComboBoxCameraType.Text = "Vertical Wide" Then
            NumericUpDownHeight.Text = TextBoxVWideHeight.Text
            NumericUpDownNearSide.Text = TextBoxVWideNear.Text
            NumericUpDownFarSide.Text = TextBoxVWideFar.Text
        End If
        If ComboBoxCameraType.Text = "Player" Then
            NumericUpDownHeight.Text = TextBoxPlayerHeight.Text
            NumericUpDownNearSide.Text = TextBoxPlayerNear.Text
            NumericUpDownFarSide.Text = TextBoxPlayerFar.Text
        End If
    End Sub
    ''' <summary>
    ''' Keeps the Height spinner in step when this text box changes while Normal Close is selected,
    ''' for example when a load refills it.
    ''' </summary>
    Private Sub TextBoxNormalCloseHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNormalCloseHeight.TextChanged
        If ComboBoxCameraType.Text = "Normal Close" Then
            NumericUpDownHeight.Text = TextBoxNormalCloseHeight.Text
        End If
    End Sub
    ''' <summary>
    ''' Keeps the Near spinner in step with this text box while Normal Close is selected.
    ''' </summary>
    Private Sub TextBoxNormalCloseNear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNormalCloseNear.TextChanged
        If ComboBoxCameraType.Text = "Normal Close" Then
            NumericUpDownNearSide.Text = TextBoxNormalCloseNear.Text
        End If
    End Sub
    ''' <summary>
    ''' Keeps the Far spinner in step with this text box while Normal Close is selected.
    ''' </summary>
    Private Sub TextBoxNormalCloseFar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNormalCloseFar.TextChanged
        If ComboBoxCameraType.Text = "Normal Close" Then
            NumericUpDownFarSide.Text = TextBoxNormalCloseFar.Text
        End If
    End Sub
End Class
End Namespace
