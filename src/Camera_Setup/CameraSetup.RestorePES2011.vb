' Restores a stored set of camera bytes into a game executable chosen by path, then shows the
' resulting camera values on the form. Two checkbox pairs pick the executable kind and the load
' variant, and each of the four matching combinations has its own write base and read offsets. The
' four blocks are independent, so every checked combination is processed in turn on the same file.
' Each block writes one byte per list item, closes the file, then reopens it to read single bytes
' back into the text boxes. A closing message confirms the restore when a block ran and nothing
' threw.
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

#Region " Menu - Restore PES 2011 Camera "
    ''' <summary>
    ''' Menu handler. The list box items supply the byte values in file order, one byte per item,
    ''' starting at a base offset chosen by the checkboxes.
    ''' </summary>
    Private Sub RestorePES2011CameraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestorePES2011CameraToolStripMenuItem.Click
        ' Each of the four blocks below has its own writer, reader, counter, byte and index. The
        ' blocks share only the file path, the list box and the text boxes, which each block
        ' overwrites.
        Dim br As BinaryReader
        Dim bw As BinaryWriter
        Dim i As Integer
        Dim Camzahlen As Byte
        Dim itemIndex As Integer
        '----
        Dim br1 As BinaryReader
        Dim bw1 As BinaryWriter
        Dim i1 As Integer
        Dim Camzahlen1 As Byte
        Dim itemIndex1 As Integer
        '----
        Dim br2 As BinaryReader
        Dim bw2 As BinaryWriter
        Dim i2 As Integer
        Dim Camzahlen2 As Byte
        Dim itemIndex2 As Integer
        '----
        Dim br3 As BinaryReader
        Dim bw3 As BinaryWriter
        Dim i3 As Integer
        Dim Camzahlen3 As Byte
        Dim itemIndex3 As Integer


        ' And is not short-circuited here, so both checkboxes are always tested. Nothing stops
        ' several blocks from running one after another on the same file, and a later block's
        ' values replace an earlier block's text-box contents.
        If CheckBoxEXEDVD.Checked = True And CheckBoxEXE10Load.Checked = True Then
            ' FileMode.Open needs the file at TextBoxPfad.Text to exist. A bad path throws here,
            ' before the Try, so nothing is written and the later blocks and the message are
            ' skipped.
            bw = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i = 0 To ListBoxPES2011Camera.Items.Count - 1
                    ' The inner loop reads SelectedIndex and Text right after this call, so it
                    ' runs once per item with itemIndex equal to the index just selected.
                    ListBoxPES2011Camera.SetSelected(i, True)
                    For itemIndex = ListBoxPES2011Camera.SelectedIndex To ListBoxPES2011Camera.SelectedIndex
                        ' Each list item maps to one byte at base + index. For example, item 3
                        ' lands at 16437784 + 3 = 16437787, so the list order must match the byte
                        ' order in the file.
                        bw.BaseStream.Position = 16437784 + itemIndex * 1
                        ' Text is converted implicitly to Byte and must be a number in the 0–255
                        ' range. Anything else throws; Finally still closes the writer, and the
                        ' exception leaves the handler with the earlier bytes already written.
                        Camzahlen = ListBoxPES2011Camera.Text
                        bw.Write(Camzahlen)
                    Next
                Next
            Finally
                ' Closing flushes the written bytes and releases the file. The reader below can
                ' then reopen it, since File.Open with default sharing would fail while the writer
                ' still held it.
                bw.Close()
            End Try

            br = New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' Reads start 10 bytes past the write base (16437794 − 16437784), and every block
                ' uses the same relative layout. Where an offset falls inside the span just
                ' written, the box shows the restored list value rather than an older byte.
                br.BaseStream.Position = 16437794
                ' ReadByte returns a Byte that is converted implicitly to its decimal text, so a
                ' stored 45 shows as "45". Reading past the end of the file throws
                ' EndOfStreamException.
                TextBoxNormalCloseHeight.Text = br.ReadByte()

                br.BaseStream.Position = 16437802
                TextBoxNormalCloseNear.Text = br.ReadByte()

                br.BaseStream.Position = 16437807
                TextBoxNormalCloseFar.Text = br.ReadByte()

                br.BaseStream.Position = 16437830
                ' The Close, Medium and Long groups sit 36 bytes apart, with Height at 16437794,
                ' 16437830 and 16437866.
                TextBoxNormalMediumHeight.Text = br.ReadByte()

                br.BaseStream.Position = 16437838
                TextBoxNormalMediumNear.Text = br.ReadByte()

                br.BaseStream.Position = 16437843
                TextBoxNormalMediumFar.Text = br.ReadByte()

                br.BaseStream.Position = 16437866
                TextBoxNormalLongHeight.Text = br.ReadByte()

                br.BaseStream.Position = 16437874
                TextBoxNormalLongNear.Text = br.ReadByte()

                br.BaseStream.Position = 16437879
                TextBoxNormalLongFar.Text = br.ReadByte()

                br.BaseStream.Position = 16437902
                TextBoxWideHeight.Text = br.ReadByte()

                br.BaseStream.Position = 16437910
                TextBoxWideNear.Text = br.ReadByte()

                br.BaseStream.Position = 16437915
                TextBoxWideFar.Text = br.ReadByte()

                ' TV1 starts 72 bytes after Wide rather than 36.
                br.BaseStream.Position = 16437974
                TextBoxTV1Height.Text = br.ReadByte()

                br.BaseStream.Position = 16437982
                TextBoxTV1Near.Text = br.ReadByte()

                br.BaseStream.Position = 16437987
                TextBoxTV1Far.Text = br.ReadByte()

                ' TV2 reads only a height, 32 bytes after TV1's height.
                br.BaseStream.Position = 16438006
                TextBoxTV2Height.Text = br.ReadByte()

                ' The VWide group begins 220 bytes past TV2's height, and the Player group follows
                ' 36 bytes later.
                br.BaseStream.Position = 16438226
                TextBoxVWideHeight.Text = br.ReadByte()

                br.BaseStream.Position = 16438234
                TextBoxVWideNear.Text = br.ReadByte()

                br.BaseStream.Position = 16438239
                TextBoxVWideFar.Text = br.ReadByte()

                br.BaseStream.Position = 16438262
                TextBoxPlayerHeight.Text = br.ReadByte()

                br.BaseStream.Position = 16438270
                TextBoxPlayerNear.Text = br.ReadByte()

                br.BaseStream.Position = 16438275
                TextBoxPlayerFar.Text = br.ReadByte()
                '--- Penalty ---
                br.BaseStream.Position = 18993629
                ' The penalty and TextBoxAngel1 offsets lie outside the camera table and don't
                ' move with the write base. Both DVD blocks use 18993629, 18993633 and 10656073;
                ' both other blocks use 19018277, 19018281 and 10687593.
                TextBoxPenaltyManuallyFar.Text = br.ReadByte()

                br.BaseStream.Position = 18993633
                TextBoxPenaltyManuallyNear.Text = br.ReadByte()

                br.BaseStream.Position = 10656073
                TextBoxAngel1.Text = br.ReadByte()

            Finally
                ' Finally releases the file even when a read throws.
                br.Close()
            End Try
        End If

        ' Same steps as the block above, with write base 16440248. Reads start at base + 10 =
        ' 16440258 and keep the same relative offsets, so only the base differs.
        If CheckBoxEXEDVD.Checked = True And CheckBoxEXE11Load.Checked = True Then
            bw1 = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i1 = 0 To ListBoxPES2011Camera.Items.Count - 1
                    ListBoxPES2011Camera.SetSelected(i1, True)
                    For itemIndex1 = ListBoxPES2011Camera.SelectedIndex To ListBoxPES2011Camera.SelectedIndex
                        ' For example, item 0 goes to 16440248 and item 10 to 16440258, the first
                        ' byte read back below.
                        bw1.BaseStream.Position = 16440248 + itemIndex1 * 1
                        Camzahlen1 = ListBoxPES2011Camera.Text
                        bw1.Write(Camzahlen1)
                    Next
                Next
            Finally
                bw1.Close()
            End Try

            br1 = New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                br1.BaseStream.Position = 16440258
                TextBoxNormalCloseHeight.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440266
                TextBoxNormalCloseNear.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440271
                TextBoxNormalCloseFar.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440294
                TextBoxNormalMediumHeight.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440302
                TextBoxNormalMediumNear.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440307
                TextBoxNormalMediumFar.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440330
                TextBoxNormalLongHeight.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440338
                TextBoxNormalLongNear.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440343
                TextBoxNormalLongFar.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440366
                TextBoxWideHeight.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440374
                TextBoxWideNear.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440379
                TextBoxWideFar.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440438
                TextBoxTV1Height.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440446
                TextBoxTV1Near.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440451
                TextBoxTV1Far.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440470
                TextBoxTV2Height.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440690
                TextBoxVWideHeight.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440698
                TextBoxVWideNear.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440703
                TextBoxVWideFar.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440726
                TextBoxPlayerHeight.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440734
                TextBoxPlayerNear.Text = br1.ReadByte()

                br1.BaseStream.Position = 16440739
                TextBoxPlayerFar.Text = br1.ReadByte()
                '--- Penalty ---
                br1.BaseStream.Position = 18993629
                ' These are the same fixed offsets as the first block, so running both DVD blocks
                ' reads the same three bytes twice.
                TextBoxPenaltyManuallyFar.Text = br1.ReadByte()

                br1.BaseStream.Position = 18993633
                TextBoxPenaltyManuallyNear.Text = br1.ReadByte()

                br1.BaseStream.Position = 10656073
                TextBoxAngel1.Text = br1.ReadByte()

            Finally
                br1.Close()
            End Try
        End If

        ' Third variant: write base 16439832, reads from 16439842 with the same spacing.
        If CheckBoxEXECrack.Checked = True And CheckBoxEXEnon10Load.Checked = True Then
            bw2 = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i2 = 0 To ListBoxPES2011Camera.Items.Count - 1
                    ListBoxPES2011Camera.SetSelected(i2, True)
                    For itemIndex2 = ListBoxPES2011Camera.SelectedIndex To ListBoxPES2011Camera.SelectedIndex
                        ' For example, item 10 lands at 16439842, the first offset read back
                        ' below.
                        bw2.BaseStream.Position = 16439832 + itemIndex2 * 1
                        Camzahlen2 = ListBoxPES2011Camera.Text
                        bw2.Write(Camzahlen2)
                    Next
                Next
            Finally
                bw2.Close()
            End Try

            br2 = New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                br2.BaseStream.Position = 16439842
                TextBoxNormalCloseHeight.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439850
                TextBoxNormalCloseNear.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439855
                TextBoxNormalCloseFar.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439878
                TextBoxNormalMediumHeight.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439886
                TextBoxNormalMediumNear.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439891
                TextBoxNormalMediumFar.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439914
                TextBoxNormalLongHeight.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439922
                TextBoxNormalLongNear.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439927
                TextBoxNormalLongFar.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439950
                TextBoxWideHeight.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439958
                TextBoxWideNear.Text = br2.ReadByte()

                br2.BaseStream.Position = 16439963
                TextBoxWideFar.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440022
                TextBoxTV1Height.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440030
                TextBoxTV1Near.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440035
                TextBoxTV1Far.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440054
                TextBoxTV2Height.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440274
                TextBoxVWideHeight.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440282
                TextBoxVWideNear.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440287
                TextBoxVWideFar.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440310
                TextBoxPlayerHeight.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440318
                TextBoxPlayerNear.Text = br2.ReadByte()

                br2.BaseStream.Position = 16440323
                TextBoxPlayerFar.Text = br2.ReadByte()
                '--- Penalty ---
                br2.BaseStream.Position = 19018277
                ' These offsets are 24648 above the DVD blocks' penalty bytes, and 10687593 is
                ' 31520 above their TextBoxAngel1 offset.
                TextBoxPenaltyManuallyFar.Text = br2.ReadByte()

                br2.BaseStream.Position = 19018281
                TextBoxPenaltyManuallyNear.Text = br2.ReadByte()

                br2.BaseStream.Position = 10687593
                TextBoxAngel1.Text = br2.ReadByte()

            Finally
                br2.Close()
            End Try
        End If

        ' Same steps with write base 16437176. The reads start at 16437186 and keep the same
        ' 8/13/36 spacing.
        If CheckBoxEXECrack.Checked = True And CheckBoxEXEnon11Load.Checked = True Then
            bw3 = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For i3 = 0 To ListBoxPES2011Camera.Items.Count - 1
                    ListBoxPES2011Camera.SetSelected(i3, True)
                    For itemIndex3 = ListBoxPES2011Camera.SelectedIndex To ListBoxPES2011Camera.SelectedIndex
                        ' For example, item 10 lands at 16437186, the first offset read back
                        ' below.
                        bw3.BaseStream.Position = 16437176 + itemIndex3 * 1
                        Camzahlen3 = ListBoxPES2011Camera.Text
                        bw3.Write(Camzahlen3)
                    Next
                Next
            Finally
                bw3.Close()
            End Try

            br3 = New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                br3.BaseStream.Position = 16437186
                TextBoxNormalCloseHeight.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437194
                TextBoxNormalCloseNear.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437199
                TextBoxNormalCloseFar.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437222
                TextBoxNormalMediumHeight.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437230
                TextBoxNormalMediumNear.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437235
                TextBoxNormalMediumFar.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437258
                TextBoxNormalLongHeight.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437266
                TextBoxNormalLongNear.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437271
                TextBoxNormalLongFar.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437294
                TextBoxWideHeight.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437302
                TextBoxWideNear.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437307
                TextBoxWideFar.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437366
                TextBoxTV1Height.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437374
                TextBoxTV1Near.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437379
                TextBoxTV1Far.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437398
                TextBoxTV2Height.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437618
                TextBoxVWideHeight.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437626
                TextBoxVWideNear.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437631
                TextBoxVWideFar.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437654
                TextBoxPlayerHeight.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437662
                TextBoxPlayerNear.Text = br3.ReadByte()

                br3.BaseStream.Position = 16437667
                TextBoxPlayerFar.Text = br3.ReadByte()
                '--- Penalty ---
                br3.BaseStream.Position = 19018277
                ' These are the same fixed penalty and TextBoxAngel1 offsets as the third block.
                TextBoxPenaltyManuallyFar.Text = br3.ReadByte()

                br3.BaseStream.Position = 19018281
                TextBoxPenaltyManuallyNear.Text = br3.ReadByte()

                br3.BaseStream.Position = 10687593
                TextBoxAngel1.Text = br3.ReadByte()

            Finally
                br3.Close()
            End Try
        End If

        ' This message is shown only when a checkbox pair above matched.
        If (CheckBoxEXEDVD.Checked And (CheckBoxEXE10Load.Checked Or CheckBoxEXE11Load.Checked)) Or (CheckBoxEXECrack.Checked And (CheckBoxEXEnon10Load.Checked Or CheckBoxEXEnon11Load.Checked)) Then MessageBox.Show("PES 2011 Kamera restored", "Done...", MessageBoxButtons.OK)
    End Sub
#End Region

End Class
End Namespace
