' Edits camera settings for eight camera types and patches them as single bytes into the
' executable whose path is in TextBoxPfad. The user picks a type in ComboBoxCamera and sets the
' numeric controls. Accept copies those values into that type's text boxes, and the save handler
' later converts each text box to a Byte and writes it at a fixed file offset. Replay and blur
' checkboxes and their text boxes keep each other in step through paired change handlers. Other
' handlers back up the file, read a 76-byte run into a list and dump it to text, and write a byte
' list back at one of ten base offsets.
Imports System.IO
Imports System.Text
Imports PES2012CameraSettings

Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the five numeric control values into the text boxes of the camera type shown in
    ''' ComboBoxCamera. Nothing touches the file here; the save handler reads these text boxes
    ''' later, so Accept must run before saving for an edit to reach the file.
    ''' </summary>
    Private Sub ButtonAccept_Click(sender As Object, e As EventArgs) Handles ButtonAccept.Click
    
    ' The type is found by comparing the whole combo text with each label exactly. A text that
    ' matches none of the eight labels copies nothing, but the confirmation message is still
    ' shown.
    If ComboBoxCamera.Text = "Camera Type: Wide" Then
                       TextBoxNormalWideHeight.Text = NumericUpDownHeight.Text
                       TextBoxNormalwideNear.Text = NumericUpDownNearSide.Text
                       TextBoxNormalWideFar.Text = NumericUpDownFarSide.Text
                       ' Setting TextBoxAngleWide fires TextBoxAngleWide_TextChanged. Because Wide
                       ' is still selected, that handler writes the same text back into the angle
                       ' control.
                       TextBoxAngleWide.Text = NumericUpDownCameraAngel.Text
                       TextBoxModulatorWide.Text = NumericUpDownCameraModulator.Text
        
         End If
        
         If ComboBoxCamera.Text = "Camera Type: Blimp" Then
                        TextBoxNormalBlimpHeight.Text = NumericUpDownHeight.Text
                        TextBoxNormalBlimpNear.Text = NumericUpDownNearSide.Text
                        TextBoxNormalBlimpFar.Text = NumericUpDownFarSide.Text
                        ' As with Wide, this assignment fires TextBoxAngleBlimp_TextChanged, which
                        ' mirrors the same text back into the angle control while Blimp is
                        ' selected.
                        TextBoxAngleBlimp.Text = NumericUpDownCameraAngel.Text
                        TextBoxModulatorBlimp.Text = NumericUpDownCameraModulator.Text
        
            End If
        
        
         If ComboBoxCamera.Text = "Camera Type: Pitch Side" Then
                        
                        
                        TextBoxPitchHeight.Text = NumericUpDownHeight.Text
                        TextBoxPitchNear.Text = NumericUpDownNearSide.Text
                        TextBoxPitchFar.Text = NumericUpDownFarSide.Text
                        TextBoxAnglePitch.Text = NumericUpDownCameraAngel.Text
                         TextBoxModulatorPitch.Text = NumericUpDownCameraModulator.Text
        
       
         End If
         If ComboBoxCamera.Text = "Camera Type: Vertical Wide" Then
        
                      
                        
                        TextBoxVertWideHeight.Text = NumericUpDownHeight.Text
                        TextBoxVertWideNear.Text = NumericUpDownNearSide.Text
                        TextBoxVertWideFar.Text = NumericUpDownFarSide.Text
                        TextBoxAngleVertiWide.Text = NumericUpDownCameraAngel.Text
                         TextBoxModulatorVertiWide.Text = NumericUpDownCameraModulator.Text
      
         End If
         If ComboBoxCamera.Text = "Camera Type: Player" Then
 
                        
                        TextBoxPlayHeight.Text = NumericUpDownHeight.Text
                        TextBoxPlayNear.Text = NumericUpDownNearSide.Text
                        TextBoxPlayFar.Text = NumericUpDownFarSide.Text
                        TextBoxAnglePlayer.Text = NumericUpDownCameraAngel.Text
                          TextBoxModulatorPlayer.Text = NumericUpDownCameraModulator.Text
      
         End If
        
        If ComboBoxCamera.Text = "Camera Type: Live Broadcasting" Then
            
                        
                        TextBoxLiveBroadHeight.Text = NumericUpDownHeight.Text
                        TextBoxLiveBroadNear.Text = NumericUpDownNearSide.Text
                        TextBoxLiveBroadFar.Text = NumericUpDownFarSide.Text
                        TextBoxAngleLiveBroad.Text = NumericUpDownCameraAngel.Text
                         TextBoxModulatorLiveBroad.Text = NumericUpDownCameraModulator.Text
        
          End If
    
        If ComboBoxCamera.Text = "Camera Type: Mid Range" Then
        
           
                        
                        TextBoxMidRangeHeight.Text = NumericUpDownHeight.Text
                        TextBoxMidRangeNear.Text = NumericUpDownNearSide.Text
                        TextBoxMidRangeFar.Text = NumericUpDownFarSide.Text
                        TextBoxAngleMidRange.Text = NumericUpDownCameraAngel.Text
                         TextBoxModulatorMidRange.Text = NumericUpDownCameraModulator.Text
       
        End If
   
        If ComboBoxCamera.Text = "Camera Type: Long" Then
            
            
                        
                        TextBoxLongHeight.Text = NumericUpDownHeight.Text
                        TextBoxLongNear.Text = NumericUpDownNearSide.Text
                        TextBoxLongFar.Text = NumericUpDownFarSide.Text
                        TextBoxAnglelLong.Text = NumericUpDownCameraAngel.Text
                           TextBoxModulatorLong.Text = NumericUpDownCameraModulator.Text
        
        
        End If
        
          ' This runs even when no camera block matched.
          MessageBox.Show("Camera Settings changed..." & ControlChars.Lf & "Do not forget to save your EXE to apply the change !", "Done...", MessageBoxButtons.OK)
    End Sub
   
    
    ''' <summary>
    ''' Copies the file named in TextBoxPfad to the same path with ".bak" appended, for example
    ''' C:\Game\pes2012.exe to C:\Game\pes2012.exe.bak. The True argument replaces an existing
    ''' backup of that name.
    ''' </summary>
    Private Sub BackupPES2012exeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BackupPES2012exeToolStripMenuItem.Click
        
        Dim originalFile As String = TextBoxPfad.Text
        Dim backupFile As String = originalFile & ".bak"
        My.Computer.FileSystem.CopyFile(originalFile, backupFile, True)
         ' The message names pes2012.exe.bak, but the actual backup name always comes from the
         ' path in TextBoxPfad.
         MessageBox.Show("PES2012.exe Backup generarted ( pes2012.exe.bak )" & ControlChars.Lf & "You find the Backup in the Game Folder" & ControlChars.Lf & "Restore: rename pes2012.exe.bak to pes2012.exe", "Done...", MessageBoxButtons.OK)
   
    End Sub

    Private Sub TextBoxReplayShot_TextChanged(sender As Object, e As EventArgs) Handles TextBoxReplayShot.TextChanged
     
        ' Val reads the text as a number for this comparison, so "23" and "23.0" both count as a
        ' match, and empty or non-numeric text counts as 0. If the box was checked, any other
        ' number, for example 40, clears it, and the CheckedChanged handler then replaces the text
        ' with 34.
        If Val(TextBoxReplayShot.Text) = 23 Then
            
        ' If the box was unchecked, this fires CheckBoxReplayShot_CheckedChanged, which sets the
        ' text to "23". Typing "23.0" therefore becomes "23". The re-entered TextChanged then sets
        ' Checked to True again, which raises no event because the value is unchanged, so the
        ' cycle stops.
        CheckBoxReplayShot.Checked = True
        Else
            
            ' If the box is already unchecked, Checked does not change and no event fires, so
            ' typed text such as "40" stays as it is.
            CheckBoxReplayShot.Checked = False
    
        End If
        
     
    End Sub

    ''' <summary>
    ''' Checking or unchecking writes one of two fixed values into the text box. The checked value
    ''' is 11 below the unchecked one, 23 against 34; the goal, foul and offside pairs keep the same
    ''' gap of 11.
    ''' </summary>
    Private Sub CheckBoxReplayShot_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxReplayShot.CheckedChanged
        
        If CheckBoxReplayShot.Checked = True Then
            ' The integer is turned into the string "23" by implicit conversion. The resulting
            ' TextChanged sees 23 and leaves the check as it is.
            TextBoxReplayShot.Text = 23
        Else 
            ' After this, TextChanged sees 34, which is not 23, so the box stays unchecked and the
            ' two handlers stop calling each other.
            TextBoxReplayShot.Text = 34
       
        End If

    End Sub


    ''' <summary>
    ''' Uses the same check-to-text pattern as the replay shot pair, with 79 when checked and 90
    ''' when unchecked.
    ''' </summary>
    Private Sub CheckBoxReplayGoal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxReplayGoal.CheckedChanged
     
        If CheckBoxReplayGoal.Checked = True Then
            TextBoxReplayGoal.Text = 79
        Else 
            TextBoxReplayGoal.Text = 90
       
        End If
        
     
        End Sub

    Private Sub CheckBoxReplayFoul_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxReplayFoul.CheckedChanged
 
        If CheckBoxReplayFoul.Checked = True Then
            TextBoxReplayFoul.Text = 51
        Else 
            TextBoxReplayFoul.Text = 62
       
        End If
        
          
    End Sub

    Private Sub CheckBoxReplayOffside_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxReplayOffside.CheckedChanged
  
        If CheckBoxReplayOffside.Checked = True Then
            TextBoxReplayOffside.Text = 60
        Else 
            TextBoxReplayOffside.Text = 71
       
        End If
                
    End Sub

    ''' <summary>
    ''' Mirrors the goal text back onto the checkbox. Only a value that reads as 79 through Val
    ''' checks it; any other text, including an empty one, unchecks it.
    ''' </summary>
    Private Sub TextBoxReplayGoal_TextChanged(sender As Object, e As EventArgs) Handles TextBoxReplayGoal.TextChanged
        
        If Val(TextBoxReplayGoal.Text) = 79 Then
            
        CheckBoxReplayGoal.Checked = True
        Else
            
            CheckBoxReplayGoal.Checked = False
    
        End If
    End Sub

    ''' <summary>
    ''' Checks the foul box only when the text reads as 51; setting the box to unchecked writes 62,
    ''' which does not match, so the pair settles.
    ''' </summary>
    Private Sub TextBoxReplayFoul_TextChanged(sender As Object, e As EventArgs) Handles TextBoxReplayFoul.TextChanged
     
        If Val(TextBoxReplayFoul.Text) = 51 Then
            
        CheckBoxReplayFoul.Checked = True
        Else
            
            CheckBoxReplayFoul.Checked = False
    
        End If
    End Sub

    ''' <summary>
    ''' Checks the offside box only when the text reads as 60; the unchecked value 71 does not
    ''' match, so the pair settles.
    ''' </summary>
    Private Sub TextBoxReplayOffside_TextChanged(sender As Object, e As EventArgs) Handles TextBoxReplayOffside.TextChanged
      
        If Val(TextBoxReplayOffside.Text) = 60 Then
            
        CheckBoxReplayOffside.Checked = True
        Else
            
            CheckBoxReplayOffside.Checked = False
    
        End If
        
    End Sub

    ''' <summary>
    ''' Val returns a Double, and both blur values fit in it exactly. Only the text 55084047 checks
    ''' the box.
    ''' </summary>
    Private Sub TextBoxBlurEffect_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBlurEffect.TextChanged
        
        If Val(TextBoxBlurEffect.Text) = 55084047 Then
            
        CheckBoxBlurEffect.Checked = True
        Else
            
            CheckBoxBlurEffect.Checked = False
    
        End If
        
    End Sub

    ''' <summary>
    ''' The two blur values are written as literal text. The unchecked value 158329674605801 is too
    ''' large for Integer, so it is a Long literal before being turned into a string.
    ''' </summary>
    Private Sub CheckBoxBlurEffect_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxBlurEffect.CheckedChanged
      
        If CheckBoxBlurEffect.Checked = True Then
            TextBoxBlurEffect.Text = 55084047
            ' TrackBar1 ends up disabled whichever branch runs.
            TrackBar1.Enabled = False
        Else 
            TextBoxBlurEffect.Text = 158329674605801
            TrackBar1.Enabled = False
       
        End If
     
    End Sub

    ''' <summary>
    ''' Opens the file at TextBoxPfad for reading and writing without truncating it, then overwrites
    ''' single bytes at fixed offsets. Bytes that are not written keep their old values.
    ''' </summary>
    Private Sub SaveEXECrackedToolStripMenuItem_Click(sender As Object, e As EventArgs)
    
        ' FileMode.Open needs the file to exist. Because this call is outside the Try, a missing
        ' file raises an exception before any write and without any Close.
        Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
        Try
 
            Dim LongHeight As Byte
            Dim LongNear As Byte
            Dim LongFar As Byte
            Dim AngleWide As Byte
            Dim AnglePitch As Byte
            Dim AngleLong As Byte
            Dim AngleVertiWide As Byte
            Dim AnglePlayer As Byte
            Dim PitchHeight As Byte
            Dim PitchNear As Byte
            Dim PitchFar As Byte
            Dim VertWideHeight As Byte
            Dim VertWideNear As Byte
    
    
            Dim NormalBlimpHeight As Byte
            Dim NormalBlimpNear As Byte
            Dim NormalBlimpFar As Byte
            Dim AngleBlimp As Byte
            Dim AngleLiveBroad As Byte
            Dim AngleMidRange As Byte
            Dim LiveBroadHeight As Byte
            Dim LiveBroadNear As Byte
            Dim LiveBroadFar As Byte
            Dim MidRangeHeight As Byte
            Dim MidRangeNear As Byte
        
        
            ' Each camera block starts 76 bytes after the previous one: Long at 17890314, Wide at
            ' 17890390, Pitch Side at 17890466, Blimp at 17890542. Mid Range is at 17890238, Live
            ' Broadcasting at 17890770, Vertical Wide at 17891150 and Player at 17891226, where the
            ' loader of this layout reads them. Within a block, height is at the start, near at +8
            ' and far at +13.
            writerStream.BaseStream.Position = 17890390
            ' Under late conversion, text becomes a Byte by parsing. For example "12" gives 12 and
            ' "2.5" rounds to 2. Text that is not a number or lies outside 0 to 255 throws, and
            ' the Finally then closes the file with the earlier bytes already written.
            Dim NormalWideHeight As Byte = TextBoxNormalWideHeight.Text
            writerStream.Write(NormalWideHeight)
     
            writerStream.BaseStream.Position = 17890398
          
            Dim NormalWideNear As Byte = TextBoxNormalwideNear.Text
            writerStream.Write(NormalWideNear)
     
            writerStream.BaseStream.Position = 17890403
        
            Dim NormalWideFar As Byte = TextBoxNormalWideFar.Text
            writerStream.Write(NormalWideFar)
        
          
            writerStream.BaseStream.Position = 17890542
      
            NormalBlimpHeight = TextBoxNormalBlimpHeight.Text
            writerStream.Write(NormalBlimpHeight)
     
            writerStream.BaseStream.Position = 17890550
          
            NormalBlimpNear = TextBoxNormalBlimpNear.Text
            writerStream.Write(NormalBlimpNear)
     
            writerStream.BaseStream.Position = 17890555
          
            NormalBlimpFar = TextBoxNormalBlimpFar.Text
            writerStream.Write(NormalBlimpFar)
      
        
            writerStream.BaseStream.Position = 17890466
  
            PitchHeight = TextBoxPitchHeight.Text
            writerStream.Write(PitchHeight)
     
            writerStream.BaseStream.Position = 17890474
          
            PitchNear = TextBoxPitchNear.Text
            writerStream.Write(PitchNear)
     
            writerStream.BaseStream.Position = 17890479
          
            PitchFar = TextBoxPitchFar.Text
            writerStream.Write(PitchFar)
      
        
            writerStream.BaseStream.Position = 17891150
 
            VertWideHeight = TextBoxVertWideHeight.Text
            writerStream.Write(VertWideHeight)
     
            writerStream.BaseStream.Position = 17891158
          
            VertWideNear = TextBoxVertWideNear.Text
            writerStream.Write(VertWideNear)
     
            writerStream.BaseStream.Position = 17891163
          
            Dim VertWideFar As Byte = TextBoxVertWideFar.Text
            writerStream.Write(VertWideFar)
        
     
            ' All block starts lie on one 76-byte grid counted from Mid Range. Long is 1 step from
            ' it, Wide 2, Pitch Side 3, Blimp 4, Live Broadcasting 7 (17890238 + 7 × 76 =
            ' 17890770), Vertical Wide 12 and Player 13.
            writerStream.BaseStream.Position = 17890770
     
            LiveBroadHeight = TextBoxLiveBroadHeight.Text
            writerStream.Write(LiveBroadHeight)
     
            writerStream.BaseStream.Position = 17890778
          
            LiveBroadNear = TextBoxLiveBroadNear.Text
            writerStream.Write(LiveBroadNear)
     
            writerStream.BaseStream.Position = 17890783
          
            LiveBroadFar = TextBoxLiveBroadFar.Text
            writerStream.Write(LiveBroadFar)
         
       
            ' Mid Range sits one stride below Long, since 17890314 − 76 = 17890238. Its near and
            ' far bytes are at 17890246 and 17890251.
            writerStream.BaseStream.Position = 17890238
      
            MidRangeHeight = TextBoxMidRangeHeight.Text
            writerStream.Write(MidRangeHeight)
     
            writerStream.BaseStream.Position = 17890246
          
            MidRangeNear = TextBoxMidRangeNear.Text
            writerStream.Write(MidRangeNear)
     
            writerStream.BaseStream.Position = 17890251
          
            Dim MidRangeFar As Byte = TextBoxMidRangeFar.Text
            writerStream.Write(MidRangeFar)


            ' Player is one stride past Vertical Wide, 17891150 + 76 = 17891226, so its near and
            ' far bytes fall at 17891234 and 17891239.
            writerStream.BaseStream.Position = 17891226

            Dim PlayHeight As Byte = TextBoxPlayHeight.Text
            writerStream.Write(PlayHeight)

            writerStream.BaseStream.Position = 17891234

            Dim PlayNear As Byte = TextBoxPlayNear.Text
            writerStream.Write(PlayNear)

            writerStream.BaseStream.Position = 17891239

            Dim PlayFar As Byte = TextBoxPlayFar.Text
            writerStream.Write(PlayFar)
       
    
            writerStream.BaseStream.Position = 17890314
   
            LongHeight = TextBoxLongHeight.Text
            writerStream.Write(LongHeight)
     
            writerStream.BaseStream.Position = 17890322
          
            LongNear = TextBoxLongNear.Text
            writerStream.Write(LongNear)
     
            writerStream.BaseStream.Position = 17890327
          
            LongFar = TextBoxLongFar.Text
            writerStream.Write(LongFar)
      
            ' Angles are written at +24 of each block, for example Wide 17890390 + 24 = 17890414.
            ' Each angle is written twice, both times to that byte.
            writerStream.BaseStream.Position = 17890414
        
            AngleWide = TextBoxAngleWide.Text
            writerStream.Write(AngleWide)
    
            writerStream.BaseStream.Position = 17890566
       
            AngleBlimp = TextBoxAngleBlimp.Text
            writerStream.Write(AngleBlimp)
    
            writerStream.BaseStream.Position = 17890490
       
            AnglePitch = TextBoxAnglePitch.Text
            writerStream.Write(AnglePitch)
        
            writerStream.BaseStream.Position = 17890338
     
            AngleLong = TextBoxAnglelLong.Text
            writerStream.Write(AngleLong)
        
            writerStream.BaseStream.Position = 17891174
     
            AngleVertiWide = TextBoxAngleVertiWide.Text
            writerStream.Write(AngleVertiWide)
        
            writerStream.BaseStream.Position = 17891250
     
            AnglePlayer = TextBoxAnglePlayer.Text
            writerStream.Write(AnglePlayer)
        
            writerStream.BaseStream.Position = 17890794
     
            AngleLiveBroad = TextBoxAngleLiveBroad.Text
            writerStream.Write(AngleLiveBroad)
        
            writerStream.BaseStream.Position = 17890262
     
            AngleMidRange = TextBoxAngleMidRange.Text
            writerStream.Write(AngleMidRange)
        
            ' The second pass reads the same text boxes again. With no change in between, it
            ' writes the same bytes, so the file ends as after one pass.
            writerStream.BaseStream.Position = 17890414
  
            AngleWide = TextBoxAngleWide.Text
            writerStream.Write(AngleWide)
    
            writerStream.BaseStream.Position = 17890566
       
            AngleBlimp = TextBoxAngleBlimp.Text
            writerStream.Write(AngleBlimp)
    
            writerStream.BaseStream.Position = 17890490
       
            AnglePitch = TextBoxAnglePitch.Text
            writerStream.Write(AnglePitch)
        
            writerStream.BaseStream.Position = 17890338
     
            AngleLong = TextBoxAnglelLong.Text
            writerStream.Write(AngleLong)
        
            writerStream.BaseStream.Position = 17891174
     
            AngleVertiWide = TextBoxAngleVertiWide.Text
            writerStream.Write(AngleVertiWide)
        
            writerStream.BaseStream.Position = 17891250
     
            AnglePlayer = TextBoxAnglePlayer.Text
            writerStream.Write(AnglePlayer)
        
            writerStream.BaseStream.Position = 17890794
     
            AngleLiveBroad = TextBoxAngleLiveBroad.Text
            writerStream.Write(AngleLiveBroad)
        
            writerStream.BaseStream.Position = 17890262
     
            AngleMidRange = TextBoxAngleMidRange.Text
            writerStream.Write(AngleMidRange)
           
        Finally
            ' Closing of stream
            writerStream.Close()
        End Try
        
        ' This is reached only when no write or conversion threw, because an exception leaves the
        ' method after the Finally.
        MessageBox.Show("Settings saved...", "Done...", MessageBoxButtons.OK)
        End Sub

    ''' <summary>
    ''' Lets the user pick an executable, then appends 76 consecutive bytes starting at offset
    ''' 17418391 to ListBoxCameras as numeric items. 76 is the same length as one camera block
    ''' stride.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        
        Dim openDialog As New OpenFileDialog
        openDialog.Filter = "Bin-File (*.exe)|*.exe"
        openDialog.FileName = "*.exe"
        openDialog.Title = "Datei Öffnen"
        
        If openDialog.ShowDialog = DialogResult.OK Then
        
            ' OpenFile opens the chosen file for reading only, so this handler cannot change it.
            ' The encoding argument plays no part because only ReadByte is used.
            Dim brIn As New BinaryReader(openDialog.OpenFile, System.Text.Encoding.Default)
            Try

                ' The list is not cleared first, so loading twice leaves 152 items. A file shorter
                ' than 17418391 + 76 bytes makes ReadByte throw at its end.
                For i As Integer = 0 To 75

                    ' ReadByte already advances one byte, so this seek lands where the reader
                    ' already is. With i from 0 to 75, the last byte read is at 17418466.
                    brIn.BaseStream.Position = 17418391 + i * 1

                    ListBoxCameras.Items.Add(brIn.ReadByte())

                Next
            Finally
                ' Closing the reader also closes the stream that OpenFile returned.
                brIn.Close()
            End Try

       End If
   
   
    End Sub

    ''' <summary>
    ''' Writes each item of ListBoxCameras on its own line to a fixed path. Its output mirrors the
    ''' bytes loaded by Button1_Click.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
   
        ' False overwrites any existing file at that path instead of appending to it.
        Using sw As StreamWriter = New StreamWriter("c:\Datei.txt", False)
            For i As Integer = 0 To ListBoxCameras.Items.Count - 1
                
                sw.WriteLine(ListBoxCameras.Items(i).ToString())
            
            Next
        
            sw.Close()
        End Using
        
        
    End Sub

    ''' <summary>
    ''' For each checked checkbox, opens the file at TextBoxPfad and writes every item of
    ''' ListBoxPES12OriginalCameras as one byte at that checkbox's base offset plus the item's
    ''' index. The checks are separate Ifs, so several checked boxes patch several regions in turn,
    ''' reopening the file each time.
    ''' </summary>
    Private Sub RestorePES2012CameraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RestorePES2012CameraToolStripMenuItem.Click
    
        ' When no checkbox is checked, nothing is written, but the restored message is still
        ' shown.
        If CheckBoxEXE100org.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' An empty list writes nothing. Selecting each item in turn also changes what the
                ' list box shows.
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ' In a single-selection list, this makes SelectedIndex equal i and Text the
                    ' text of item i. The inner loop then runs exactly once with k = i.
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        ' Item k goes to base + k. For example, item 5 lands at 17893226 + 5 =
                        ' 17893231.
                        writerStream.BaseStream.Position = 17893226 + k * 1
                    ' The item text is converted to a Byte here. Text outside 0 to 255 or not
                    ' numeric throws, and the Finally closes the file, skipping any later checked
                    ' boxes and the message.
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
             
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
 
             
         ' Each of the first five base offsets is 3072 above its counterpart in the last five, for
         ' example 17958834 − 17955762 = 3072. The same gap holds for every pair.
         If CheckBoxEXE110org.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17958834 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
             
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
         If CheckBoxEXE120org.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17966562 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
             
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
         If CheckBoxEXE130org.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17978322 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
             
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
         ' The bases do not rise in checkbox order: this one, 17972162, lies below the one used
         ' just before, 17978322.
         If CheckBoxEXE160org.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17972162 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
             
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
          
        ' This base, 17890154, lies 84 bytes below the Mid Range block start used by the save
        ' handler (17890238).
        If CheckBoxEXE100cracked.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17890154 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
              
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
        ' Its base, 17955762, is 3072 below the one written when CheckBoxEXE110org is checked.
        If CheckBoxEXE110cracked.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17955762 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
              
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
        If CheckBoxEXE120cracked.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17963490 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
              
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
        If CheckBoxEXE130cracked.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17975250 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
              
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
        ' Its base, 17969090, is 3072 below the one written when CheckBoxEXE160org is checked.
        If CheckBoxEXE160cracked.Checked Then
        
            Dim writerStream As BinaryWriter = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i As Integer = 0 To ListBoxPES12OriginalCameras.Items.Count - 1
  
                    ListBoxPES12OriginalCameras.SetSelected(i, True)
                     
                    For k As Integer = ListBoxPES12OriginalCameras.SelectedIndex To ListBoxPES12OriginalCameras.SelectedIndex

                        writerStream.BaseStream.Position = 17969090 + k * 1
                    Dim cameraByte As Byte = ListBoxPES12OriginalCameras.Text
                    writerStream.Write(cameraByte)
              
                   
                    Next
      
                Next
            Finally
                writerStream.Close()
            End Try
        End If
        
        ' This runs after all checked blocks finish without an exception, whether or not any
        ' checkbox was checked.
        MessageBox.Show("PES 2012 Cameras restored...", "Done...", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Mirrors the Wide angle text back into the shared angle control, but only while Wide is the
    ''' shown camera type. This runs for changes made in code, such as those from Accept, as well as
    ''' for typing.
    ''' </summary>
    Private Sub TextBoxAngleWide_TextChanged(sender As Object, e As EventArgs) Handles TextBoxAngleWide.TextChanged
        
       If ComboBoxCamera.Text = "Camera Type: Wide" Then
        
           
           NumericUpDownCameraAngel.Text = TextBoxAngleWide.Text 
        
         End If
    End Sub

    ''' <summary>
    ''' Blimp counterpart of the Wide handler. It copies the angle into the shared control only
    ''' while Blimp is the shown type, so editing the Blimp angle while another type is shown leaves
    ''' the control alone.
    ''' </summary>
    Private Sub TextBoxAngleBlimp_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxAngleBlimp.TextChanged
    
        If ComboBoxCamera.Text = "Camera Type: Blimp" Then
        
           
           NumericUpDownCameraAngel.Text = TextBoxAngleBlimp.Text 
        
         End If
    End Sub

End Class
End Namespace
