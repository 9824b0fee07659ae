' Copies a list of byte values from a list box into one of four fixed regions of the file whose
' path is in TextBoxPfad, then reads selected bytes from that file back into the camera text
' boxes. The region is chosen by two checkbox pairs: the DVD checkbox with one of two load
' checkboxes, or the Crack checkbox with one of two other load checkboxes. Each branch opens the
' file for writing and closes it, then opens it again for reading, so the two streams never hold
' the file at the same time. A separate menu handler opens a web page.
Imports Microsoft.Win32.Registry
Imports System.IO
Imports System.Security.Cryptography
Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

    Private Sub PescornernetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PescornernetToolStripMenuItem.Click
        ' Process.Start hands the address to the shell, so it opens in whatever program the system
        ' associates with web links; if nothing can open it, the exception leaves this handler.
        Process.Start("http://www.camera-community.example")
    End Sub

    ''' <summary>
    ''' Runs on every change of the import checkbox, whether it becomes checked or unchecked,
    ''' because Checked is never tested. The four If blocks are independent. If both load checkboxes
    ''' of a pair are checked, both regions are written, and the text boxes end with the values from
    ''' the later block.
    ''' </summary>
    Private Sub CheckBoximportPES10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoximportPES10.CheckedChanged
        ' Disabled before any file work, so the checkbox cannot be toggled again during or after
        ' this import unless other code enables it. It stays disabled even if a file operation
        ' below throws.
        CheckBoximportPES10.Enabled = False
        ' In Visual Basic, And does not short-circuit, so both Checked properties are read. With
        ' plain Booleans the result is the same as AndAlso.
        If CheckBoxEXEDVD.Checked = True And CheckBoxEXE10Load.Checked = True Then
            ' File.Open with only a mode opens the file for reading and writing with no sharing,
            ' and throws if the path does not exist. It never creates or truncates the file, so
            ' bytes outside the written range keep their values.
            Dim w_normalClosePow1 As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' Writes one byte per list item: item i goes to the write base plus i, so with
                ' base 16437784 item 3 lands at 16437787. An empty list writes nothing, and the
                ' reads below then show the file's existing bytes.
                For nclp = 0 To ListBoxPES2010Camera.Items.Count - 1
                    ' In a single-selection list box, selecting item nclp moves the selection to
                    ' it, so SelectedIndex equals nclp and Text is that item's text.
                    ListBoxPES2010Camera.SetSelected(nclp, True)
                    ' The inner loop runs exactly once, from SelectedIndex to itself, and nclpos
                    ' serves as the offset added to the base.
                    For nclpos = ListBoxPES2010Camera.SelectedIndex To ListBoxPES2010Camera.SelectedIndex
                        ' Multiplying by 1 keeps one byte per item, so the written region is as
                        ' many bytes long as the list has items.
                        w_normalClosePow1.BaseStream.Position = 16437784 + (nclpos * 1)
                        ' Text is converted to Byte implicitly. Text that is not a whole number
                        ' from 0 to 255 throws here; the Finally closes the writer, and the
                        ' exception leaves the handler before any read or the message.
                        Dim nCp As Byte = ListBoxPES2010Camera.Text
                        ' Writing a Byte stores exactly one byte and advances the position, which
                        ' the next iteration sets again anyway.
                        w_normalClosePow1.Write(nCp)
                    Next
                Next
            Finally
                ' Closing the writer flushes buffered bytes and releases the file. Without this,
                ' the unshared handle would make the reader's File.Open below fail.
                w_normalClosePow1.Close()
            End Try
            ' Reopens the same path for reading, so every value shown comes from disk after the
            ' write, including the bytes just written.
            Dim r_normalClosePow1 As New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' Each field is read at the write base plus a fixed distance: 10, 18 and 23 for
                ' close, then the same three steps 36 bytes later for medium (46, 54, 59) and long
                ' (82, 90, 95). With at least 11 list items, this box shows the item written at
                ' index 10.
                r_normalClosePow1.BaseStream.Position = 16437794
                ' ReadByte returns a Byte, which becomes its decimal text, so a stored byte of 200
                ' shows as "200". Reading past the end of the file throws, and the Finally still
                ' closes the reader.
                TextBoxNormalCloseHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437802
                TextBoxNormalCloseNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437807
                TextBoxNormalCloseFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437830
                TextBoxNormalMediumHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437838
                TextBoxNormalMediumNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437843
                TextBoxNormalMediumFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437866
                TextBoxNormalLongHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437874
                TextBoxNormalLongNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437879
                TextBoxNormalLongFar.Text = r_normalClosePow1.ReadByte
                'Wide
                r_normalClosePow1.BaseStream.Position = 16437902
                ' Wide keeps the 36-byte spacing at base plus 118, 126 and 131. TV1 then skips one
                ' group of 36 and starts at base plus 190.
                TextBoxWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437910
                TextBoxWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437915
                TextBoxWideFar.Text = r_normalClosePow1.ReadByte
                'TV1
                r_normalClosePow1.BaseStream.Position = 16437974
                TextBoxTV1Height.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437982
                TextBoxTV1Near.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437987
                TextBoxTV1Far.Text = r_normalClosePow1.ReadByte
                'TV2
                r_normalClosePow1.BaseStream.Position = 16438006
                ' TV2 reads only a height byte, at base plus 222.
                TextBoxTV2Height.Text = r_normalClosePow1.ReadByte
                'VWide
                r_normalClosePow1.BaseStream.Position = 16438226
                ' VWide and Player lie further on, at base plus 442 and plus 478, each with the
                ' same +8 and +13 steps for near and far. The list needs at least 492 items for
                ' the last of these reads to show a written value rather than the file's earlier
                ' byte.
                TextBoxVWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16438234
                TextBoxVWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16438239
                TextBoxVWideFar.Text = r_normalClosePow1.ReadByte
                'Player
                r_normalClosePow1.BaseStream.Position = 16438262
                TextBoxPlayerHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16438270
                TextBoxPlayerNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16438275
                TextBoxPlayerFar.Text = r_normalClosePow1.ReadByte
                ' Manually
                r_normalClosePow1.BaseStream.Position = 18993629
                ' The penalty offsets are not derived from the write base and lie far beyond any
                ' list-sized region, so these boxes show bytes this handler does not write. Far is
                ' read 4 bytes before near.
                TextBoxPenaltyManuallyFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 18993633
                TextBoxPenaltyManuallyNear.Text = r_normalClosePow1.ReadByte
                'Angel1
                r_normalClosePow1.BaseStream.Position = 10656073
                ' Angel1 is read at an offset below the written region. It is the same in both DVD
                ' blocks, so it does not depend on which DVD load checkbox is checked.
                TextBoxAngel1.Text = r_normalClosePow1.ReadByte

            Finally
                ' Closing in Finally releases the file even when a read throws, so a later open of
                ' the same path is not blocked by this handle.
                r_normalClosePow1.Close()
            End Try
        End If
        ' Same steps as the block above, shifted by 2464 bytes: the write base is 16440248 and
        ' close height is read at 16440258. The penalty and Angel1 reads keep the first block's
        ' offsets.
        If CheckBoxEXEDVD.Checked = True And CheckBoxEXE11Load.Checked = True Then
            Dim w_normalClosePow1 As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For nclp = 0 To ListBoxPES2010Camera.Items.Count - 1
                    ListBoxPES2010Camera.SetSelected(nclp, True)
                    For nclpos = ListBoxPES2010Camera.SelectedIndex To ListBoxPES2010Camera.SelectedIndex
                        ' Item i goes to 16440248 plus i, so item 10 lands at 16440258 and is
                        ' shown in the close height box.
                        w_normalClosePow1.BaseStream.Position = 16440248 + (nclpos * 1)
                        Dim nCp As Byte = ListBoxPES2010Camera.Text
                        w_normalClosePow1.Write(nCp)
                    Next
                Next
            Finally
                w_normalClosePow1.Close()
            End Try
            Dim r_normalClosePow1 As New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                r_normalClosePow1.BaseStream.Position = 16440258
                TextBoxNormalCloseHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440266
                TextBoxNormalCloseNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440271
                TextBoxNormalCloseFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440294
                TextBoxNormalMediumHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440302
                TextBoxNormalMediumNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440307
                TextBoxNormalMediumFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440330
                TextBoxNormalLongHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440338
                TextBoxNormalLongNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440343
                TextBoxNormalLongFar.Text = r_normalClosePow1.ReadByte
                'Wide
                r_normalClosePow1.BaseStream.Position = 16440366
                TextBoxWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440374
                TextBoxWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440379
                TextBoxWideFar.Text = r_normalClosePow1.ReadByte
                'TV1
                r_normalClosePow1.BaseStream.Position = 16440438
                TextBoxTV1Height.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440446
                TextBoxTV1Near.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440451
                TextBoxTV1Far.Text = r_normalClosePow1.ReadByte
                'TV2
                r_normalClosePow1.BaseStream.Position = 16440470
                TextBoxTV2Height.Text = r_normalClosePow1.ReadByte
                'VWide
                r_normalClosePow1.BaseStream.Position = 16440690
                TextBoxVWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440698
                TextBoxVWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440703
                TextBoxVWideFar.Text = r_normalClosePow1.ReadByte
                'Player
                r_normalClosePow1.BaseStream.Position = 16440726
                TextBoxPlayerHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440734
                TextBoxPlayerNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440739
                TextBoxPlayerFar.Text = r_normalClosePow1.ReadByte
                ' Manually
                r_normalClosePow1.BaseStream.Position = 18993629
                TextBoxPenaltyManuallyFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 18993633
                TextBoxPenaltyManuallyNear.Text = r_normalClosePow1.ReadByte
                'Angel1
                r_normalClosePow1.BaseStream.Position = 10656073
                TextBoxAngel1.Text = r_normalClosePow1.ReadByte

            Finally
                r_normalClosePow1.Close()
            End Try
        End If
        ' Crack variant: the write base is 2048 bytes above the first block's. The penalty and
        ' Angel1 reads move to a second set of offsets shared with the last block, 24648 and 31520
        ' bytes above the DVD ones.
        If CheckBoxEXECrack.Checked = True And CheckBoxEXEnon10Load.Checked = True Then
            Dim w_normalClosePow1 As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For nclp = 0 To ListBoxPES2010Camera.Items.Count - 1
                    ListBoxPES2010Camera.SetSelected(nclp, True)
                    For nclpos = ListBoxPES2010Camera.SelectedIndex To ListBoxPES2010Camera.SelectedIndex
                        ' Item i goes to 16439832 plus i. A list of 492 items ends at 16440323,
                        ' the Player far offset read below.
                        w_normalClosePow1.BaseStream.Position = 16439832 + (nclpos * 1)
                        Dim nCp As Byte = ListBoxPES2010Camera.Text
                        w_normalClosePow1.Write(nCp)
                    Next
                Next
            Finally
                w_normalClosePow1.Close()
            End Try
            Dim r_normalClosePow1 As New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' The read offsets are the write base plus 10, 18, 23 and so on, as in the first
                ' block: 16439832 + 10 = 16439842.
                r_normalClosePow1.BaseStream.Position = 16439842
                TextBoxNormalCloseHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439850
                TextBoxNormalCloseNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439855
                TextBoxNormalCloseFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439878
                TextBoxNormalMediumHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439886
                TextBoxNormalMediumNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439891
                TextBoxNormalMediumFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439914
                TextBoxNormalLongHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439922
                TextBoxNormalLongNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439927
                TextBoxNormalLongFar.Text = r_normalClosePow1.ReadByte
                'Wide
                r_normalClosePow1.BaseStream.Position = 16439950
                TextBoxWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439958
                TextBoxWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16439963
                TextBoxWideFar.Text = r_normalClosePow1.ReadByte
                'TV1
                r_normalClosePow1.BaseStream.Position = 16440022
                TextBoxTV1Height.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440030
                TextBoxTV1Near.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440035
                TextBoxTV1Far.Text = r_normalClosePow1.ReadByte
                'TV2
                r_normalClosePow1.BaseStream.Position = 16440054
                TextBoxTV2Height.Text = r_normalClosePow1.ReadByte
                'VWide
                r_normalClosePow1.BaseStream.Position = 16440274
                TextBoxVWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440282
                TextBoxVWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440287
                TextBoxVWideFar.Text = r_normalClosePow1.ReadByte
                'Player
                r_normalClosePow1.BaseStream.Position = 16440310
                TextBoxPlayerHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440318
                TextBoxPlayerNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16440323
                TextBoxPlayerFar.Text = r_normalClosePow1.ReadByte
                ' Manually
                r_normalClosePow1.BaseStream.Position = 19018277
                TextBoxPenaltyManuallyFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 19018281
                TextBoxPenaltyManuallyNear.Text = r_normalClosePow1.ReadByte
                'Angel1
                r_normalClosePow1.BaseStream.Position = 10687593
                TextBoxAngel1.Text = r_normalClosePow1.ReadByte

            Finally
                r_normalClosePow1.Close()
            End Try
        End If
        ' Crack with the other load checkbox: the write base is 608 bytes below the first block's,
        ' the lowest of the four bases.
        If CheckBoxEXECrack.Checked = True And CheckBoxEXEnon11Load.Checked = True Then
            Dim w_normalClosePow1 As New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                For nclp = 0 To ListBoxPES2010Camera.Items.Count - 1
                    ListBoxPES2010Camera.SetSelected(nclp, True)
                    For nclpos = ListBoxPES2010Camera.SelectedIndex To ListBoxPES2010Camera.SelectedIndex
                        ' Item i goes to 16437176 plus i, so item 10 lands at 16437186, the close
                        ' height read below.
                        w_normalClosePow1.BaseStream.Position = 16437176 + (nclpos * 1)
                        Dim nCp As Byte = ListBoxPES2010Camera.Text
                        w_normalClosePow1.Write(nCp)
                    Next
                Next
            Finally
                w_normalClosePow1.Close()
            End Try
            Dim r_normalClosePow1 As New BinaryReader(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try
                ' The read offsets here are the first block's minus 608: 16437794 - 608 = 16437186,
                ' the write base 16437176 plus 10.
                r_normalClosePow1.BaseStream.Position = 16437186
                TextBoxNormalCloseHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437194
                TextBoxNormalCloseNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437199
                TextBoxNormalCloseFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437222
                TextBoxNormalMediumHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437230
                TextBoxNormalMediumNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437235
                TextBoxNormalMediumFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437258
                TextBoxNormalLongHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437266
                TextBoxNormalLongNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437271
                TextBoxNormalLongFar.Text = r_normalClosePow1.ReadByte
                'Wide
                r_normalClosePow1.BaseStream.Position = 16437294
                TextBoxWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437302
                TextBoxWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437307
                TextBoxWideFar.Text = r_normalClosePow1.ReadByte
                'TV1
                r_normalClosePow1.BaseStream.Position = 16437366
                TextBoxTV1Height.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437374
                TextBoxTV1Near.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437379
                TextBoxTV1Far.Text = r_normalClosePow1.ReadByte
                'TV2
                r_normalClosePow1.BaseStream.Position = 16437398
                TextBoxTV2Height.Text = r_normalClosePow1.ReadByte
                'VWide
                r_normalClosePow1.BaseStream.Position = 16437618
                TextBoxVWideHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437626
                TextBoxVWideNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437631
                TextBoxVWideFar.Text = r_normalClosePow1.ReadByte
                'Player
                r_normalClosePow1.BaseStream.Position = 16437654
                TextBoxPlayerHeight.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437662
                TextBoxPlayerNear.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 16437667
                TextBoxPlayerFar.Text = r_normalClosePow1.ReadByte
                ' Manually
                r_normalClosePow1.BaseStream.Position = 19018277
                ' Far is again read 4 bytes before near, as in the other penalty pairs.
                TextBoxPenaltyManuallyFar.Text = r_normalClosePow1.ReadByte
                r_normalClosePow1.BaseStream.Position = 19018281
                TextBoxPenaltyManuallyNear.Text = r_normalClosePow1.ReadByte
                'Angel1
                r_normalClosePow1.BaseStream.Position = 10687593
                TextBoxAngel1.Text = r_normalClosePow1.ReadByte

            Finally
                ' This is the last file handle opened in the handler. If any block threw before
                ' here, control never reaches the message below.
                r_normalClosePow1.Close()
            End Try
        End If
        ' This message is shown only when a checkbox pair above matched.
        If (CheckBoxEXEDVD.Checked And (CheckBoxEXE10Load.Checked Or CheckBoxEXE11Load.Checked)) Or (CheckBoxEXECrack.Checked And (CheckBoxEXEnon10Load.Checked Or CheckBoxEXEnon11Load.Checked)) Then MessageBox.Show("PES 2010 Kamera imported", "Done...", MessageBoxButtons.OK)


    End Sub
End Class
End Namespace
