' Patches camera settings, and in one case replay settings, directly into a binary file chosen by
' path, writing one byte per setting from the form's text boxes. Each of the three menu handlers
' works the same way. It opens the file named in TextBoxPfad, and for every field it seeks to a
' hard-coded offset, converts that box's text to a Byte and writes it. It then closes the file and
' confirms with a message box. All three read the same text boxes and place each group's values in
' the same pattern. They differ only in base offsets: the 100 original offsets are the 100 cracked
' ones plus &HC00, and the 101 cracked offsets are the 100 cracked ones plus &H10048. Only the 100
' original handler also writes four replay bytes.
Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

    'PES 2012 Cracked
    Private Sub ToolStripSave100Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave100Cracked.Click
        ' File.Open with only a mode opens the file for reading and writing with no sharing. It
        ' throws if the path is empty, the file does not exist, or another process holds it open.
        ' That happens before the Try, so no writer exists to close and no byte is written.
        Dim binarywriter As New System.IO.BinaryWriter(System.IO.File.Open(Me.TextBoxPfad.Text, System.IO.FileMode.Open))
        ' Fields are written one after another, so a conversion failure partway leaves every
        ' earlier byte already changed in the file and every later one untouched. The exception
        ' then leaves the handler once the Finally block has run.
        Try

            'NormalWide
            Dim NormalWideHeight As Byte
            ' Each camera group keeps its values at fixed distances from its height byte: near at
            ' +8, far at +&HD, angle at +&H18 and modulator at +&H19. Here height &H110FC56 gives
            ' near &H110FC5E, far &H110FC63, angle &H110FC6E and modulator &H110FC6F, all of which
            ' are written below.
            binarywriter.BaseStream.Position = &H110FC56
            ' Assigning text to a Byte uses Visual Basic's implicit string conversion with the
            ' current culture. For example, "12" is stored as the single byte 12, and a fractional
            ' number is rounded to the nearest whole value with halves going to even. Text that is
            ' not a number throws InvalidCastException, and a value outside 0 to 255 throws
            ' OverflowException.
            NormalWideHeight = TextBoxNormalWideHeight.Text
            ' Write(Byte) puts exactly one byte at the position just set. Every block sets its own
            ' position first, so the order of the blocks in the code need not match their order in
            ' the file.
            binarywriter.Write(NormalWideHeight)

            Dim NormalWideNear As Byte
            ' Near sits at height + 8: &H110FC56 + 8 = &H110FC5E.
            binarywriter.BaseStream.Position = &H110FC5E
            NormalWideNear = TextBoxNormalwideNear.Text
            binarywriter.Write(NormalWideNear)

            Dim NormalWideFar As Byte
            ' Far sits at height + &HD: &H110FC56 + &HD = &H110FC63, leaving the bytes between
            ' near and far unchanged.
            binarywriter.BaseStream.Position = &H110FC63
            NormalWideFar = TextBoxNormalWideFar.Text
            binarywriter.Write(NormalWideFar)

            'NormalBlimp
            Dim NormalBlimpHeight As Byte
            ' Consecutive groups sit &H4C bytes apart: Midrange at &H110FBBE, Long at &H110FC0A,
            ' NormalWide at &H110FC56, Pitch at &H110FCA2 and Blimp at &H110FCEE. A new offset for
            ' any group should fit this pattern.
            binarywriter.BaseStream.Position = &H110FCEE
            NormalBlimpHeight = TextBoxNormalBlimpHeight.Text
            binarywriter.Write(NormalBlimpHeight)

            Dim NormalBlimpNear As Byte
            binarywriter.BaseStream.Position = &H110FCF6
            NormalBlimpNear = TextBoxNormalBlimpNear.Text
            binarywriter.Write(NormalBlimpNear)

            Dim NormalBlimpFar As Byte
            binarywriter.BaseStream.Position = &H110FCFB
            NormalBlimpFar = TextBoxNormalBlimpFar.Text
            binarywriter.Write(NormalBlimpFar)

            'Pitch
            Dim PitchHeight As Byte
            ' Pitch is written after Blimp even though its offsets are lower. Because each write
            ' seeks first, this sequence does not need to follow file order.
            binarywriter.BaseStream.Position = &H110FCA2
            PitchHeight = TextBoxPitchHeight.Text
            binarywriter.Write(PitchHeight)

            Dim PitchNear As Byte
            binarywriter.BaseStream.Position = &H110FCAA
            PitchNear = TextBoxPitchNear.Text
            binarywriter.Write(PitchNear)

            Dim PitchFar As Byte
            binarywriter.BaseStream.Position = &H110FCAF
            PitchFar = TextBoxPitchFar.Text
            binarywriter.Write(PitchFar)

            'VertiWide
            Dim VertiWideHeight As Byte
            ' VertiWide uses the same height, +8, +&HD layout starting at &H110FF4E, well past the
            ' other groups' region.
            binarywriter.BaseStream.Position = &H110FF4E
            VertiWideHeight = TextBoxVertWideHeight.Text
            binarywriter.Write(VertiWideHeight)

            Dim VertiWideNear As Byte
            binarywriter.BaseStream.Position = &H110FF56
            VertiWideNear = TextBoxVertWideNear.Text
            binarywriter.Write(VertiWideNear)

            Dim VertiWideFar As Byte
            binarywriter.BaseStream.Position = &H110FF5B
            VertiWideFar = TextBoxVertWideFar.Text
            binarywriter.Write(VertiWideFar)

            'Player
            Dim PlayerHeight As Byte
            ' Player's height &H110FF9A is VertiWide's &H110FF4E plus the usual &H4C stride.
            binarywriter.BaseStream.Position = &H110FF9A
            PlayerHeight = TextBoxPlayHeight.Text
            binarywriter.Write(PlayerHeight)

            Dim PlayerNear As Byte
            binarywriter.BaseStream.Position = &H110FFA2
            PlayerNear = TextBoxPlayNear.Text
            binarywriter.Write(PlayerNear)

            Dim PlayerFar As Byte
            binarywriter.BaseStream.Position = &H110FFA7
            PlayerFar = TextBoxPlayFar.Text
            binarywriter.Write(PlayerFar)

            'LiveBroad
            Dim LiveBroadHeight As Byte
            ' LiveBroad's height &H110FDD2 is three &H4C strides past Blimp's &H110FCEE (&H110FCEE
            ' + &HE4). Its near and far bytes follow at +8 and +&HD.
            binarywriter.BaseStream.Position = &H110FDD2
            LiveBroadHeight = TextBoxLiveBroadHeight.Text
            binarywriter.Write(LiveBroadHeight)

            Dim LiveBroadNear As Byte
            binarywriter.BaseStream.Position = &H110FDDA
            LiveBroadNear = TextBoxLiveBroadNear.Text
            binarywriter.Write(LiveBroadNear)

            Dim LiveBroadFar As Byte
            binarywriter.BaseStream.Position = &H110FDDF
            LiveBroadFar = TextBoxLiveBroadFar.Text
            binarywriter.Write(LiveBroadFar)

            'Midrange
            Dim MidrangeHeight As Byte
            ' Midrange has the lowest camera offset this handler writes, &H110FBBE. The highest is
            ' the Player modulator at &H110FFB3.
            binarywriter.BaseStream.Position = &H110FBBE
            MidrangeHeight = TextBoxMidRangeHeight.Text
            binarywriter.Write(MidrangeHeight)

            Dim MidrangeNear As Byte
            binarywriter.BaseStream.Position = &H110FBC6
            MidrangeNear = TextBoxMidRangeNear.Text
            binarywriter.Write(MidrangeNear)

            Dim MidrangeFar As Byte
            binarywriter.BaseStream.Position = &H110FBCB
            MidrangeFar = TextBoxMidRangeFar.Text
            binarywriter.Write(MidrangeFar)

            'Long
            Dim LongHeight As Byte
            ' Long sits between Midrange and NormalWide, one &H4C stride above Midrange: &H110FBBE
            ' + &H4C = &H110FC0A.
            binarywriter.BaseStream.Position = &H110FC0A
            LongHeight = TextBoxLongHeight.Text
            binarywriter.Write(LongHeight)

            Dim LongNear As Byte
            binarywriter.BaseStream.Position = &H110FC12
            LongNear = TextBoxLongNear.Text
            binarywriter.Write(LongNear)

            Dim LongFar As Byte
            binarywriter.BaseStream.Position = &H110FC17
            LongFar = TextBoxLongFar.Text
            binarywriter.Write(LongFar)

            'AnglePitch
            Dim AnglePitch As Byte
            ' All angle bytes are written after every height, near and far byte. Each one still
            ' sits at its group's height plus &H18, for example Pitch &H110FCA2 + &H18 =
            ' &H110FCBA.
            binarywriter.BaseStream.Position = &H110FCBA
            AnglePitch = TextBoxAnglePitch.Text
            binarywriter.Write(AnglePitch)

            'AngleWide
            Dim AngleWide As Byte
            ' NormalWide angle: &H110FC56 + &H18 = &H110FC6E.
            binarywriter.BaseStream.Position = &H110FC6E
            AngleWide = TextBoxAngleWide.Text
            binarywriter.Write(AngleWide)

            'AngleLong
            Dim AngleLong As Byte
            ' The source box is TextBoxAnglelLong, spelled as it stands. Renaming that control
            ' means changing this line in all three handlers.
            binarywriter.BaseStream.Position = &H110FC22
            AngleLong = TextBoxAnglelLong.Text
            binarywriter.Write(AngleLong)

            'AngleMidrange
            Dim AngleMidrange As Byte
            ' Midrange angle: &H110FBBE + &H18 = &H110FBD6.
            binarywriter.BaseStream.Position = &H110FBD6
            AngleMidrange = TextBoxAngleMidRange.Text
            binarywriter.Write(AngleMidrange)

            'AngleLiveBroad
            Dim AngleLiveBroad As Byte
            ' LiveBroad angle: &H110FDD2 + &H18 = &H110FDEA.
            binarywriter.BaseStream.Position = &H110FDEA
            AngleLiveBroad = TextBoxAngleLiveBroad.Text
            binarywriter.Write(AngleLiveBroad)

            'AngleBlimp
            Dim AngleBlimp As Byte
            ' Blimp angle: &H110FCEE + &H18 = &H110FD06. This crosses into the next &H100 block,
            ' which is why the third hex digit changes.
            binarywriter.BaseStream.Position = &H110FD06
            AngleBlimp = TextBoxAngleBlimp.Text
            binarywriter.Write(AngleBlimp)

            'AngleVertiwide
            Dim AngleVertiwide As Byte
            ' VertiWide angle: &H110FF4E + &H18 = &H110FF66.
            binarywriter.BaseStream.Position = &H110FF66
            AngleVertiwide = TextBoxAngleVertiWide.Text
            binarywriter.Write(AngleVertiwide)

            'AnglePlayer
            Dim AnglePlayer As Byte
            ' Player angle: &H110FF9A + &H18 = &H110FFB2.
            binarywriter.BaseStream.Position = &H110FFB2
            AnglePlayer = TextBoxAnglePlayer.Text
            binarywriter.Write(AnglePlayer)

            'Modulator Pitch
            Dim AnglepitchM As Byte
            ' Each modulator byte sits directly after its group's angle byte (height + &H19). So a
            ' group's angle and modulator are two adjacent bytes, such as Pitch &H110FCBA and
            ' &H110FCBB.
            binarywriter.BaseStream.Position = &H110FCBB
            AnglepitchM = TextBoxModulatorPitch.Text
            binarywriter.Write(AnglepitchM)

            'Modulator Wide
            Dim AngleWideM As Byte
            ' Wide modulator: &H110FC6E + 1 = &H110FC6F.
            binarywriter.BaseStream.Position = &H110FC6F
            AngleWideM = TextBoxModulatorWide.Text
            binarywriter.Write(AngleWideM)

            'Modulator Long
            Dim AngleLongM As Byte
            ' Long modulator: &H110FC22 + 1 = &H110FC23.
            binarywriter.BaseStream.Position = &H110FC23
            AngleLongM = TextBoxModulatorLong.Text
            binarywriter.Write(AngleLongM)

            'Modulator Midrange
            Dim AngleMidrangeM As Byte
            ' Midrange modulator: &H110FBD6 + 1 = &H110FBD7.
            binarywriter.BaseStream.Position = &H110FBD7
            AngleMidrangeM = TextBoxModulatorMidRange.Text
            binarywriter.Write(AngleMidrangeM)

            'Modulator LiveBroad
            Dim AngleLiveBroadM As Byte
            ' LiveBroad modulator: &H110FDEA + 1 = &H110FDEB.
            binarywriter.BaseStream.Position = &H110FDEB
            AngleLiveBroadM = TextBoxModulatorLiveBroad.Text
            binarywriter.Write(AngleLiveBroadM)

            'Modulator Blimp
            Dim AngleBlimpM As Byte
            ' Blimp modulator: &H110FD06 + 1 = &H110FD07.
            binarywriter.BaseStream.Position = &H110FD07
            AngleBlimpM = TextBoxModulatorBlimp.Text
            binarywriter.Write(AngleBlimpM)

            'Modulator Vertiwide
            Dim AngleVertiwideM As Byte
            ' VertiWide modulator: &H110FF66 + 1 = &H110FF67.
            binarywriter.BaseStream.Position = &H110FF67
            AngleVertiwideM = TextBoxModulatorVertiWide.Text
            binarywriter.Write(AngleVertiwideM)

            'Modulator Player
            Dim AnglePlayerM As Byte
            ' This is the last write of the handler. Only after it does control reach the Finally
            ' block that closes the file.
            binarywriter.BaseStream.Position = &H110FFB3
            AnglePlayerM = TextBoxModulatorPlayer.Text
            binarywriter.Write(AnglePlayerM)

        Finally
            ' Close flushes the writer's stream and releases the file handle, also when a field
            ' fails to convert. The message below is reached only when every field has converted.
            binarywriter.Close()
        End Try

        ' The dialog's result is not used. It only confirms that the handler finished without an
        ' exception.
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Writes the same text boxes as the cracked handlers to the 100 original layout. It then
    ''' writes four replay bytes that neither cracked handler touches.
    ''' </summary>
    Private Sub ToolStripSave100Org_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave100Org.Click
        ' Opens the file the same way as the other handlers. A missing or locked file throws here,
        ' before any write.
        Dim binarywriter As New System.IO.BinaryWriter(System.IO.File.Open(Me.TextBoxPfad.Text, System.IO.FileMode.Open))
        Try

            'NormalWide
            Dim NormalWideHeight As Byte
            ' Every camera offset here is the matching 100 cracked offset plus &HC00, for example
            ' &H110FC56 + &HC00 = &H1110856. The distances within each group (+8, +&HD, +&H18,
            ' +&H19) are unchanged.
            binarywriter.BaseStream.Position = &H1110856
            NormalWideHeight = TextBoxNormalWideHeight.Text
            binarywriter.Write(NormalWideHeight)

            Dim NormalWideNear As Byte
            binarywriter.BaseStream.Position = &H111085E
            NormalWideNear = TextBoxNormalwideNear.Text
            binarywriter.Write(NormalWideNear)

            Dim NormalWideFar As Byte
            binarywriter.BaseStream.Position = &H1110863
            NormalWideFar = TextBoxNormalWideFar.Text
            binarywriter.Write(NormalWideFar)

            'NormalBlimp
            Dim NormalBlimpHeight As Byte
            ' Blimp follows the same shift: &H110FCEE + &HC00 = &H11108EE.
            binarywriter.BaseStream.Position = &H11108EE
            NormalBlimpHeight = TextBoxNormalBlimpHeight.Text
            binarywriter.Write(NormalBlimpHeight)

            Dim NormalBlimpNear As Byte
            binarywriter.BaseStream.Position = &H11108F6
            NormalBlimpNear = TextBoxNormalBlimpNear.Text
            binarywriter.Write(NormalBlimpNear)

            Dim NormalBlimpFar As Byte
            binarywriter.BaseStream.Position = &H11108FB
            NormalBlimpFar = TextBoxNormalBlimpFar.Text
            binarywriter.Write(NormalBlimpFar)

            'Pitch
            Dim PitchHeight As Byte
            ' Pitch follows the same shift: &H110FCA2 + &HC00 = &H11108A2.
            binarywriter.BaseStream.Position = &H11108A2
            PitchHeight = TextBoxPitchHeight.Text
            binarywriter.Write(PitchHeight)

            Dim PitchNear As Byte
            binarywriter.BaseStream.Position = &H11108AA
            PitchNear = TextBoxPitchNear.Text
            binarywriter.Write(PitchNear)

            Dim PitchFar As Byte
            binarywriter.BaseStream.Position = &H11108AF
            PitchFar = TextBoxPitchFar.Text
            binarywriter.Write(PitchFar)

            'VertiWide
            Dim VertiWideHeight As Byte
            ' VertiWide follows the same shift: &H110FF4E + &HC00 = &H1110B4E.
            binarywriter.BaseStream.Position = &H1110B4E
            VertiWideHeight = TextBoxVertWideHeight.Text
            binarywriter.Write(VertiWideHeight)

            Dim VertiWideNear As Byte
            binarywriter.BaseStream.Position = &H1110B56
            VertiWideNear = TextBoxVertWideNear.Text
            binarywriter.Write(VertiWideNear)

            Dim VertiWideFar As Byte
            binarywriter.BaseStream.Position = &H1110B5B
            VertiWideFar = TextBoxVertWideFar.Text
            binarywriter.Write(VertiWideFar)

            'Player
            Dim PlayerHeight As Byte
            ' Player stays one &H4C stride above VertiWide: &H1110B4E + &H4C = &H1110B9A.
            binarywriter.BaseStream.Position = &H1110B9A
            PlayerHeight = TextBoxPlayHeight.Text
            binarywriter.Write(PlayerHeight)

            Dim PlayerNear As Byte
            binarywriter.BaseStream.Position = &H1110BA2
            PlayerNear = TextBoxPlayNear.Text
            binarywriter.Write(PlayerNear)

            Dim PlayerFar As Byte
            binarywriter.BaseStream.Position = &H1110BA7
            PlayerFar = TextBoxPlayFar.Text
            binarywriter.Write(PlayerFar)

            'LiveBroad
            Dim LiveBroadHeight As Byte
            ' LiveBroad follows the same shift: &H110FDD2 + &HC00 = &H11109D2.
            binarywriter.BaseStream.Position = &H11109D2
            LiveBroadHeight = TextBoxLiveBroadHeight.Text
            binarywriter.Write(LiveBroadHeight)

            Dim LiveBroadNear As Byte
            binarywriter.BaseStream.Position = &H11109DA
            LiveBroadNear = TextBoxLiveBroadNear.Text
            binarywriter.Write(LiveBroadNear)

            Dim LiveBroadFar As Byte
            binarywriter.BaseStream.Position = &H11109DF
            LiveBroadFar = TextBoxLiveBroadFar.Text
            binarywriter.Write(LiveBroadFar)

            'Midrange
            Dim MidrangeHeight As Byte
            ' Midrange follows the same shift: &H110FBBE + &HC00 = &H11107BE, the lowest camera
            ' offset in this layout.
            binarywriter.BaseStream.Position = &H11107BE
            MidrangeHeight = TextBoxMidRangeHeight.Text
            binarywriter.Write(MidrangeHeight)

            Dim MidrangeNear As Byte
            binarywriter.BaseStream.Position = &H11107C6
            MidrangeNear = TextBoxMidRangeNear.Text
            binarywriter.Write(MidrangeNear)

            Dim MidrangeFar As Byte
            binarywriter.BaseStream.Position = &H11107CB
            MidrangeFar = TextBoxMidRangeFar.Text
            binarywriter.Write(MidrangeFar)

            'Long
            Dim LongHeight As Byte
            ' Long stays one &H4C stride above Midrange: &H11107BE + &H4C = &H111080A.
            binarywriter.BaseStream.Position = &H111080A
            LongHeight = TextBoxLongHeight.Text
            binarywriter.Write(LongHeight)

            Dim LongNear As Byte
            binarywriter.BaseStream.Position = &H1110812
            LongNear = TextBoxLongNear.Text
            binarywriter.Write(LongNear)

            Dim LongFar As Byte
            binarywriter.BaseStream.Position = &H1110817
            LongFar = TextBoxLongFar.Text
            binarywriter.Write(LongFar)

            'AnglePitch
            Dim AnglePitch As Byte
            ' Angle bytes stay at height + &H18 in this layout too: Pitch &H11108A2 + &H18 =
            ' &H11108BA.
            binarywriter.BaseStream.Position = &H11108BA
            AnglePitch = TextBoxAnglePitch.Text
            binarywriter.Write(AnglePitch)

            'AngleWide
            Dim AngleWide As Byte
            binarywriter.BaseStream.Position = &H111086E
            AngleWide = TextBoxAngleWide.Text
            binarywriter.Write(AngleWide)

            'AngleLong
            Dim AngleLong As Byte
            binarywriter.BaseStream.Position = &H1110822
            AngleLong = TextBoxAnglelLong.Text
            binarywriter.Write(AngleLong)

            'AngleMidrange
            Dim AngleMidrange As Byte
            binarywriter.BaseStream.Position = &H11107D6
            AngleMidrange = TextBoxAngleMidRange.Text
            binarywriter.Write(AngleMidrange)

            'AngleLiveBroad
            Dim AngleLiveBroad As Byte
            binarywriter.BaseStream.Position = &H11109EA
            AngleLiveBroad = TextBoxAngleLiveBroad.Text
            binarywriter.Write(AngleLiveBroad)

            'AngleBlimp
            Dim AngleBlimp As Byte
            ' Blimp angle: &H11108EE + &H18 = &H1110906.
            binarywriter.BaseStream.Position = &H1110906
            AngleBlimp = TextBoxAngleBlimp.Text
            binarywriter.Write(AngleBlimp)

            'AngleVertiwide
            Dim AngleVertiwide As Byte
            binarywriter.BaseStream.Position = &H1110B66
            AngleVertiwide = TextBoxAngleVertiWide.Text
            binarywriter.Write(AngleVertiwide)

            'AnglePlayer
            Dim AnglePlayer As Byte
            binarywriter.BaseStream.Position = &H1110BB2
            AnglePlayer = TextBoxAnglePlayer.Text
            binarywriter.Write(AnglePlayer)

            'Modulator Pitch
            Dim AnglepitchM As Byte
            ' Modulator bytes stay at angle + 1: &H11108BA + 1 = &H11108BB.
            binarywriter.BaseStream.Position = &H11108BB
            AnglepitchM = TextBoxModulatorPitch.Text
            binarywriter.Write(AnglepitchM)

            'Modulator Wide
            Dim AngleWideM As Byte
            binarywriter.BaseStream.Position = &H111086F
            AngleWideM = TextBoxModulatorWide.Text
            binarywriter.Write(AngleWideM)

            'Modulator Long
            Dim AngleLongM As Byte
            binarywriter.BaseStream.Position = &H1110823
            AngleLongM = TextBoxModulatorLong.Text
            binarywriter.Write(AngleLongM)

            'Modulator Midrange
            Dim AngleMidrangeM As Byte
            binarywriter.BaseStream.Position = &H11107D7
            AngleMidrangeM = TextBoxModulatorMidRange.Text
            binarywriter.Write(AngleMidrangeM)

            'Modulator LiveBroad
            Dim AngleLiveBroadM As Byte
            binarywriter.BaseStream.Position = &H11109EB
            AngleLiveBroadM = TextBoxModulatorLiveBroad.Text
            binarywriter.Write(AngleLiveBroadM)

            'Modulator Blimp
            Dim AngleBlimpM As Byte
            binarywriter.BaseStream.Position = &H1110907
            AngleBlimpM = TextBoxModulatorBlimp.Text
            binarywriter.Write(AngleBlimpM)

            'Modulator Vertiwide
            Dim AngleVertiwideM As Byte
            binarywriter.BaseStream.Position = &H1110B67
            AngleVertiwideM = TextBoxModulatorVertiWide.Text
            binarywriter.Write(AngleVertiwideM)

            'Modulator Player
            Dim AnglePlayerM As Byte
            ' This is the last camera byte of the handler, and the highest camera offset in this
            ' layout: &H1110BB2 + 1.
            binarywriter.BaseStream.Position = &H1110BB3
            AnglePlayerM = TextBoxModulatorPlayer.Text
            binarywriter.Write(AnglePlayerM)

            'Replay Section
            Dim ReplayShot As Byte
            ' The replay bytes lie far below the camera region and follow no group layout. Shot,
            ' goal and foul fall within &H38 bytes of each other (&H4C03A7 to &H4C03DF), and
            ' offside lies &H1DE past shot.
            binarywriter.BaseStream.Position = &H4C03DF
            ' Converted the same way as the camera fields. If a replay box holds text outside 0 to
            ' 255, the handler stops here after every camera byte has already been written.
            ReplayShot = TextBoxReplayShot.Text
            binarywriter.Write(ReplayShot)

            Dim ReplayGoal As Byte
            ' Goal is the lowest replay offset, &H38 below shot.
            binarywriter.BaseStream.Position = &H4C03A7
            ReplayGoal = TextBoxReplayGoal.Text
            binarywriter.Write(ReplayGoal)

            Dim ReplayFoul As Byte
            ' Foul lies between goal and shot: &H4C03A7 + &H1C = &H4C03C3.
            binarywriter.BaseStream.Position = &H4C03C3
            ReplayFoul = TextBoxReplayFoul.Text
            binarywriter.Write(ReplayFoul)

            Dim ReplayOffside As Byte
            ' Offside is written last and lies furthest from the other three replay bytes.
            binarywriter.BaseStream.Position = &H4C05BD
            ReplayOffside = TextBoxReplayOffside.Text
            binarywriter.Write(ReplayOffside)

        Finally
            ' Runs on success and on failure, so a failed replay conversion still leaves the
            ' camera bytes saved and releases the file.
            binarywriter.Close()
        End Try

        ' Reached only when all camera and replay conversions succeeded.
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)

    End Sub

    ''' <summary>
    ''' Writes the camera fields to the 101 cracked layout. Like the 100 cracked handler, it has no
    ''' replay section.
    ''' </summary>
    Private Sub ToolStripSave101Cracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave101Cracked.Click
        ' The file at TextBoxPfad is expected to use the layout this menu item targets. Nothing
        ' here checks that, and the bytes go to these offsets whatever the file holds.
        Dim binarywriter As New System.IO.BinaryWriter(System.IO.File.Open(Me.TextBoxPfad.Text, System.IO.FileMode.Open))
        Try

            'NormalWide
            Dim NormalWideHeight As Byte
            ' Every offset here is the 100 cracked offset plus &H10048: &H110FC56 + &H10048 =
            ' &H111FC9E. Near and far remain at +8 and +&HD (&H111FCA6, &H111FCAB).
            binarywriter.BaseStream.Position = &H111FC9E
            NormalWideHeight = TextBoxNormalWideHeight.Text
            binarywriter.Write(NormalWideHeight)

            Dim NormalWideNear As Byte
            binarywriter.BaseStream.Position = &H111FCA6
            NormalWideNear = TextBoxNormalwideNear.Text
            binarywriter.Write(NormalWideNear)

            Dim NormalWideFar As Byte
            binarywriter.BaseStream.Position = &H111FCAB
            NormalWideFar = TextBoxNormalWideFar.Text
            binarywriter.Write(NormalWideFar)

            'NormalBlimp
            Dim NormalBlimpHeight As Byte
            ' Blimp follows the same shift: &H110FCEE + &H10048 = &H111FD36.
            binarywriter.BaseStream.Position = &H111FD36
            NormalBlimpHeight = TextBoxNormalBlimpHeight.Text
            binarywriter.Write(NormalBlimpHeight)

            Dim NormalBlimpNear As Byte
            binarywriter.BaseStream.Position = &H111FD3E
            NormalBlimpNear = TextBoxNormalBlimpNear.Text
            binarywriter.Write(NormalBlimpNear)

            Dim NormalBlimpFar As Byte
            binarywriter.BaseStream.Position = &H111FD43
            NormalBlimpFar = TextBoxNormalBlimpFar.Text
            binarywriter.Write(NormalBlimpFar)

            'Pitch
            Dim PitchHeight As Byte
            binarywriter.BaseStream.Position = &H111FCEA
            PitchHeight = TextBoxPitchHeight.Text
            binarywriter.Write(PitchHeight)

            Dim PitchNear As Byte
            binarywriter.BaseStream.Position = &H111FCF2
            PitchNear = TextBoxPitchNear.Text
            binarywriter.Write(PitchNear)

            Dim PitchFar As Byte
            binarywriter.BaseStream.Position = &H111FCF7
            PitchFar = TextBoxPitchFar.Text
            binarywriter.Write(PitchFar)

            'VertiWide
            Dim VertiWideHeight As Byte
            ' VertiWide follows the same shift: &H110FF4E + &H10048 = &H111FF96.
            binarywriter.BaseStream.Position = &H111FF96
            VertiWideHeight = TextBoxVertWideHeight.Text
            binarywriter.Write(VertiWideHeight)

            Dim VertiWideNear As Byte
            binarywriter.BaseStream.Position = &H111FF9E
            VertiWideNear = TextBoxVertWideNear.Text
            binarywriter.Write(VertiWideNear)

            Dim VertiWideFar As Byte
            binarywriter.BaseStream.Position = &H111FFA3
            VertiWideFar = TextBoxVertWideFar.Text
            binarywriter.Write(VertiWideFar)

            'Player
            Dim PlayerHeight As Byte
            ' Player stays one &H4C stride above VertiWide: &H111FF96 + &H4C = &H111FFE2.
            binarywriter.BaseStream.Position = &H111FFE2
            PlayerHeight = TextBoxPlayHeight.Text
            binarywriter.Write(PlayerHeight)

            Dim PlayerNear As Byte
            binarywriter.BaseStream.Position = &H111FFEA
            PlayerNear = TextBoxPlayNear.Text
            binarywriter.Write(PlayerNear)

            Dim PlayerFar As Byte
            binarywriter.BaseStream.Position = &H111FFEF
            PlayerFar = TextBoxPlayFar.Text
            binarywriter.Write(PlayerFar)

            'LiveBroad
            Dim LiveBroadHeight As Byte
            ' LiveBroad follows the same shift: &H110FDD2 + &H10048 = &H111FE1A.
            binarywriter.BaseStream.Position = &H111FE1A
            LiveBroadHeight = TextBoxLiveBroadHeight.Text
            binarywriter.Write(LiveBroadHeight)

            Dim LiveBroadNear As Byte
            binarywriter.BaseStream.Position = &H111FE22
            LiveBroadNear = TextBoxLiveBroadNear.Text
            binarywriter.Write(LiveBroadNear)

            Dim LiveBroadFar As Byte
            binarywriter.BaseStream.Position = &H111FE27
            LiveBroadFar = TextBoxLiveBroadFar.Text
            binarywriter.Write(LiveBroadFar)

            'Midrange
            Dim MidrangeHeight As Byte
            ' Midrange is the lowest offset in this layout: &H110FBBE + &H10048 = &H111FC06.
            binarywriter.BaseStream.Position = &H111FC06
            MidrangeHeight = TextBoxMidRangeHeight.Text
            binarywriter.Write(MidrangeHeight)

            Dim MidrangeNear As Byte
            binarywriter.BaseStream.Position = &H111FC0E
            MidrangeNear = TextBoxMidRangeNear.Text
            binarywriter.Write(MidrangeNear)

            Dim MidrangeFar As Byte
            binarywriter.BaseStream.Position = &H111FC13
            MidrangeFar = TextBoxMidRangeFar.Text
            binarywriter.Write(MidrangeFar)

            'Long
            Dim LongHeight As Byte
            binarywriter.BaseStream.Position = &H111FC52
            LongHeight = TextBoxLongHeight.Text
            binarywriter.Write(LongHeight)

            Dim LongNear As Byte
            binarywriter.BaseStream.Position = &H111FC5A
            LongNear = TextBoxLongNear.Text
            binarywriter.Write(LongNear)

            Dim LongFar As Byte
            binarywriter.BaseStream.Position = &H111FC5F
            LongFar = TextBoxLongFar.Text
            binarywriter.Write(LongFar)

            'AnglePitch
            Dim AnglePitch As Byte
            ' Angles stay at height + &H18: Pitch &H111FCEA + &H18 = &H111FD02.
            binarywriter.BaseStream.Position = &H111FD02
            AnglePitch = TextBoxAnglePitch.Text
            binarywriter.Write(AnglePitch)

            'AngleWide
            Dim AngleWide As Byte
            binarywriter.BaseStream.Position = &H111FCB6
            AngleWide = TextBoxAngleWide.Text
            binarywriter.Write(AngleWide)

            'AngleLong
            Dim AngleLong As Byte
            binarywriter.BaseStream.Position = &H111FC6A
            AngleLong = TextBoxAnglelLong.Text
            binarywriter.Write(AngleLong)

            'AngleMidrange
            Dim AngleMidrange As Byte
            binarywriter.BaseStream.Position = &H111FC1E
            AngleMidrange = TextBoxAngleMidRange.Text
            binarywriter.Write(AngleMidrange)

            'AngleLiveBroad
            Dim AngleLiveBroad As Byte
            binarywriter.BaseStream.Position = &H111FE32
            AngleLiveBroad = TextBoxAngleLiveBroad.Text
            binarywriter.Write(AngleLiveBroad)

            'AngleBlimp
            Dim AngleBlimp As Byte
            binarywriter.BaseStream.Position = &H111FD4E
            AngleBlimp = TextBoxAngleBlimp.Text
            binarywriter.Write(AngleBlimp)

            'AngleVertiwide
            Dim AngleVertiwide As Byte
            binarywriter.BaseStream.Position = &H111FFAE
            AngleVertiwide = TextBoxAngleVertiWide.Text
            binarywriter.Write(AngleVertiwide)

            'AnglePlayer
            Dim AnglePlayer As Byte
            binarywriter.BaseStream.Position = &H111FFFA
            AnglePlayer = TextBoxAnglePlayer.Text
            binarywriter.Write(AnglePlayer)

            'Modulator Pitch
            Dim AnglepitchM As Byte
            ' Modulators stay at angle + 1: &H111FD02 + 1 = &H111FD03.
            binarywriter.BaseStream.Position = &H111FD03
            AnglepitchM = TextBoxModulatorPitch.Text
            binarywriter.Write(AnglepitchM)

            'Modulator Wide
            Dim AngleWideM As Byte
            binarywriter.BaseStream.Position = &H111FCB7
            AngleWideM = TextBoxModulatorWide.Text
            binarywriter.Write(AngleWideM)

            'Modulator Long
            Dim AngleLongM As Byte
            binarywriter.BaseStream.Position = &H111FC6B
            AngleLongM = TextBoxModulatorLong.Text
            binarywriter.Write(AngleLongM)

            'Modulator Midrange
            Dim AngleMidrangeM As Byte
            binarywriter.BaseStream.Position = &H111FC1F
            AngleMidrangeM = TextBoxModulatorMidRange.Text
            binarywriter.Write(AngleMidrangeM)

            'Modulator LiveBroad
            Dim AngleLiveBroadM As Byte
            binarywriter.BaseStream.Position = &H111FE33
            AngleLiveBroadM = TextBoxModulatorLiveBroad.Text
            binarywriter.Write(AngleLiveBroadM)

            'Modulator Blimp
            Dim AngleBlimpM As Byte
            binarywriter.BaseStream.Position = &H111FD4F
            AngleBlimpM = TextBoxModulatorBlimp.Text
            binarywriter.Write(AngleBlimpM)

            'Modulator Vertiwide
            Dim AngleVertiwideM As Byte
            binarywriter.BaseStream.Position = &H111FFAF
            AngleVertiwideM = TextBoxModulatorVertiWide.Text
            binarywriter.Write(AngleVertiwideM)

            'Modulator Player
            Dim AnglePlayerM As Byte
            ' The Player modulator is the highest byte this handler writes: &H110FFB3 + &H10048 =
            ' &H111FFFB.
            binarywriter.BaseStream.Position = &H111FFFB
            AnglePlayerM = TextBoxModulatorPlayer.Text
            binarywriter.Write(AnglePlayerM)

        Finally
            ' Releases the file handle whether or not every conversion succeeded, so the same file
            ' can be opened again by a later save.
            binarywriter.Close()
        End Try

        ' Appears only after every field was converted and written. A failed field ends the
        ' handler before this line.
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)

    End Sub


End Class
End Namespace
