' Patches camera, penalty, angle and cinematic settings into an executable chosen by the user,
' overwriting single bytes or two-byte shorts at fixed file offsets with values typed into the
' form's text boxes and list boxes. One click handler does all the work in three independent
' blocks checked in turn. The two manual blocks write into the path already in TextBoxPfad, each
' with its own camera offset table picked by a version check box. The last block first asks for
' the file in an open dialog, then writes the same values with the camera offsets shifted by that
' same check box. Penalty, angle and cinematic offsets are identical in every block, and a failed
' conversion stops the run partway with earlier writes kept.
Imports System.IO

Namespace Camera_Setup
Partial Public Class CameraSetup
    Inherits System.Windows.Forms.Form

    '10 Save
    Private Sub SaveEXEToolStripMenuItemcracked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveEXEToolStripMenuItemcracked.Click

        ' First of three blocks that are each tested on their own, so nothing stops more than one
        ' from running. This one writes the camera offset table tied to CheckBoxEXEnon10Load into
        ' the file named in TextBoxPfad. If CheckBoxEXEnon11Load is checked as well, the next
        ' block then writes its own table into the same file, so both sets of offsets end up
        ' changed.
        If RadioButtonManuell.Checked = True And CheckBoxEXEnon10Load.Checked = True Then

            'EXE öffnen
            Dim EXENON10 As BinaryWriter
            ' FileMode.Open needs the file to exist, and File.Open with only a mode opens it for
            ' reading and writing without sharing. It therefore throws if the path is missing or
            ' the file is held open elsewhere. The call sits before the Try, so on that failure
            ' there is no writer to close, and the exception leaves the handler before any byte is
            ' written.
            EXENON10 = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            ' Every write in this block works in place: setting Position and calling Write
            ' overwrites the bytes there without shifting the rest, so the file keeps its length
            ' while each offset lies inside it. If any conversion below throws, the bytes already
            ' written stay in the file. Finally still closes the writer, which flushes them.
            Try

                '16439842 --> NormalClose
                EXENON10.BaseStream.Position = 16439842
                ' CByte accepts only text that converts to 0 to 255. Non-numeric text throws
                ' InvalidCastException, and a value out of range throws OverflowException.
                ' Fractions round to the nearest even integer, so "2.5" is written as 2 and "3.5"
                ' as 4. Each such write is exactly one byte.
                Dim NormalCloseHeghtArray As Byte = CByte(TextBoxNormalCloseHeight.Text)
                EXENON10.Write(NormalCloseHeghtArray)

                '16439850 --> NormalClose
                EXENON10.BaseStream.Position = 16439850
                Dim NormalCloseNearArray As Byte = CByte(TextBoxNormalCloseNear.Text)
                EXENON10.Write(NormalCloseNearArray)

                '16439855 --> NormalClose
                EXENON10.BaseStream.Position = 16439855
                Dim NormalCloseFarArray As Byte = CByte(TextBoxNormalCloseFar.Text)
                EXENON10.Write(NormalCloseFarArray)

                '16439878 --> NormalMedium
                EXENON10.BaseStream.Position = 16439878
                ' Each view here takes Height, Height + 8 for Near and Near + 5
                ' for Far. Example: 16439878, 16439886, 16439891.
                Dim NormalMediumHeightArray As Byte = CByte(TextBoxNormalMediumHeight.Text)
                EXENON10.Write(NormalMediumHeightArray)

                '16439886 --> NormalMedium
                EXENON10.BaseStream.Position = 16439886
                Dim NormalMediumNearArray As Byte = CByte(TextBoxNormalMediumNear.Text)
                EXENON10.Write(NormalMediumNearArray)

                '16439891 --> NormalMedium
                EXENON10.BaseStream.Position = 16439891
                Dim NormalMediumFarArray As Byte = CByte(TextBoxNormalMediumFar.Text)
                EXENON10.Write(NormalMediumFarArray)

                '16439914 --> NormalLong
                EXENON10.BaseStream.Position = 16439914
                ' Consecutive Normal views start 36 bytes apart: Normal Close at 16439842, Normal
                ' Medium at 16439878, Normal Long at 16439914 and Normal Wide at 16439950.
                Dim NormalLongHeightArray As Byte = CByte(TextBoxNormalLongHeight.Text)
                EXENON10.Write(NormalLongHeightArray)

                '16439922 --> NormalLong
                EXENON10.BaseStream.Position = 16439922
                Dim NormalLongNearArray As Byte = CByte(TextBoxNormalLongNear.Text)
                EXENON10.Write(NormalLongNearArray)

                '16439927 --> NormalLong
                EXENON10.BaseStream.Position = 16439927
                Dim NormalLongFarArray As Byte = CByte(TextBoxNormalLongFar.Text)
                EXENON10.Write(NormalLongFarArray)

                '16439950 --> Normal Wide
                EXENON10.BaseStream.Position = 16439950
                Dim WideHeightArray As Byte = CByte(TextBoxWideHeight.Text)
                EXENON10.Write(WideHeightArray)

                '16439958 --> Normal Wide
                EXENON10.BaseStream.Position = 16439958
                Dim WideNearArray As Byte = CByte(TextBoxWideNear.Text)
                EXENON10.Write(WideNearArray)

                '16439963 --> Normal Wide
                EXENON10.BaseStream.Position = 16439963
                Dim WideFarArray As Byte = CByte(TextBoxWideFar.Text)
                EXENON10.Write(WideFarArray)

                '16440022 --> TV1 
                EXENON10.BaseStream.Position = 16440022
                ' TV1 begins 72 bytes after Normal Wide: 16439950 + 72 = 16440022.
                Dim TV1HeightArray As Byte = CByte(TextBoxTV1Height.Text)
                EXENON10.Write(TV1HeightArray)

                '16440030 --> TV1 
                EXENON10.BaseStream.Position = 16440030
                Dim TV1NearArray As Byte = CByte(TextBoxTV1Near.Text)
                EXENON10.Write(TV1NearArray)

                '16440035 --> TV1 
                EXENON10.BaseStream.Position = 16440035
                Dim TV1FarArray As Byte = CByte(TextBoxTV1Far.Text)
                EXENON10.Write(TV1FarArray)

                '16440054 --> TV2 
                EXENON10.BaseStream.Position = 16440054
                ' TV2 begins 32 bytes after TV1 (16440022 + 32 = 16440054). Only its Height byte
                ' is written, so nothing in this handler touches the bytes where its Near and Far
                ' would sit.
                Dim TV2HeightArray As Byte = CByte(TextBoxTV2Height.Text)
                EXENON10.Write(TV2HeightArray)

                '16440274 --> Vertical Wide
                EXENON10.BaseStream.Position = 16440274
                ' Vertical Wide and Player sit 36 bytes apart, like the Normal views: 16440274 +
                ' 36 = 16440310.
                Dim VWideHeightArray As Byte = CByte(TextBoxVWideHeight.Text)
                EXENON10.Write(VWideHeightArray)

                '16440282 --> Vertical Wide
                EXENON10.BaseStream.Position = 16440282
                Dim VWideNearArray As Byte = CByte(TextBoxVWideNear.Text)
                EXENON10.Write(VWideNearArray)

                '16440287 --> Vertical Wide
                EXENON10.BaseStream.Position = 16440287
                Dim VWideFarArray As Byte = CByte(TextBoxVWideFar.Text)
                EXENON10.Write(VWideFarArray)

                '16440310 --> Player
                EXENON10.BaseStream.Position = 16440310
                Dim PlayerHeightArray As Byte = CByte(TextBoxPlayerHeight.Text)
                EXENON10.Write(PlayerHeightArray)

                '16440318 --> Player
                EXENON10.BaseStream.Position = 16440318
                Dim PlayerNearArray As Byte = CByte(TextBoxPlayerNear.Text)
                EXENON10.Write(PlayerNearArray)

                '16440323 --> Player
                EXENON10.BaseStream.Position = 16440323
                Dim PlayerFarArray As Byte = CByte(TextBoxPlayerFar.Text)
                EXENON10.Write(PlayerFarArray)

                ' The three combo box checks compare against exact strings, case and spaces
                ' included, so at most one can match, and any other text writes no dummy byte.
                ' Each target is the byte right after that view's Near byte (16440282 + 1,
                ' 16439850 + 1, 16440318 + 1), so it never lands on a value written above.
                If ComboBoxCameraType.Text = "Vertical Wide" Then
                    '16440283 --> Vertical Wide
                    EXENON10.BaseStream.Position = 16440283
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    EXENON10.Write(TextBoxDummy_Value)
                End If

                If ComboBoxCameraType.Text = "Normal Close" Then
                    '16439851 --> Normal Close
                    EXENON10.BaseStream.Position = 16439851
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    EXENON10.Write(TextBoxDummy_Value)
                End If

                If ComboBoxCameraType.Text = "Player" Then
                    ' Player dummy: one byte past Player Near at 16440318.
                    EXENON10.BaseStream.Position = 16440319
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    EXENON10.Write(TextBoxDummy_Value)
                End If


                ' These penalty offsets do not depend on the version check box; the second manual
                ' block and the dialog block use the very same numbers. Values 1, 2 and 5 go
                ' through CShort and take two bytes each, written low byte first by BinaryWriter:
                ' 300 becomes 2C 01. CShort accepts -32768 to 32767, and negative values are
                ' stored in two's complement, so -1 becomes FF FF.
                If RadioButtonPenaltyModdingway.Checked = True Then
                    '19018216
                    EXENON10.BaseStream.Position = 19018216
                    Dim PenaltyMW1Array As Short = CShort(TextBoxPenaltyMW1.Text)
                    EXENON10.Write(PenaltyMW1Array)

                    '19018260
                    EXENON10.BaseStream.Position = 19018260
                    Dim PenaltyMW2Array As Short = CShort(TextBoxPenaltyMW2.Text)
                    EXENON10.Write(PenaltyMW2Array)

                    '19018277
                    EXENON10.BaseStream.Position = 19018277
                    Dim PenaltyMW3Array As Byte = CByte(TextBoxPenaltyMW3.Text)
                    EXENON10.Write(PenaltyMW3Array)

                    '19018281
                    EXENON10.BaseStream.Position = 19018281
                    Dim PenaltyMW4Array As Byte = CByte(TextBoxPenaltyMW4.Text)
                    EXENON10.Write(PenaltyMW4Array)

                    '19018284
                    EXENON10.BaseStream.Position = 19018284
                    ' As a short, value 5 fills both 19018284 and 19018285.
                    Dim PenaltyMW5Array As Short = CShort(TextBoxPenaltyMW5.Text)
                    EXENON10.Write(PenaltyMW5Array)

                    '19018376
                    EXENON10.BaseStream.Position = 19018376
                    ' Values 6 to 10 reuse the text boxes of values 1 to 5, so each value lands in two
                    ' places. Each second copy sits 160 bytes further on: 19018216 + 160 = 19018376.
                    Dim PenaltyMW6Array As Short = CShort(TextBoxPenaltyMW1.Text)
                    EXENON10.Write(PenaltyMW6Array)

                    '19018420
                    EXENON10.BaseStream.Position = 19018420
                    Dim PenaltyMW7Array As Short = CShort(TextBoxPenaltyMW2.Text)
                    EXENON10.Write(PenaltyMW7Array)

                    '19018437
                    EXENON10.BaseStream.Position = 19018437
                    Dim PenaltyMW8Array As Byte = CByte(TextBoxPenaltyMW3.Text)
                    EXENON10.Write(PenaltyMW8Array)

                    '19018441
                    EXENON10.BaseStream.Position = 19018441
                    Dim PenaltyMW9Array As Byte = CByte(TextBoxPenaltyMW4.Text)
                    EXENON10.Write(PenaltyMW9Array)

                    '19018444
                    EXENON10.BaseStream.Position = 19018444
                    Dim PenaltyMW10Array As Short = CShort(TextBoxPenaltyMW5.Text)
                    EXENON10.Write(PenaltyMW10Array)
                End If

                ' Runs after the block above. If both penalty radio buttons were checked, these
                ' values would replace values 3 and 4 at the offsets the two blocks share.
                If RadioButtonPenaltyManually.Checked = True Then
                    '19018277
                    EXENON10.BaseStream.Position = 19018277
                    Dim PenaltyManuallyFar1Array As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    EXENON10.Write(PenaltyManuallyFar1Array)

                    '19018281
                    EXENON10.BaseStream.Position = 19018281
                    ' Near is written as a short here, so it covers 19018281 and 19018282, whereas
                    ' the other penalty block writes only one byte at 19018281. For Near values
                    ' from 0 to 255 the second byte is written as 0; larger values change it too.
                    Dim PenaltyManuallyNear2Array As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    EXENON10.Write(PenaltyManuallyNear2Array)

                    '19018437
                    EXENON10.BaseStream.Position = 19018437
                    ' Far and Near each go to two places, the second copy 160 bytes further on:
                    ' 19018277 + 160 = 19018437 and 19018281 + 160 = 19018441.
                    Dim PenaltyManuallyFar3Array As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    EXENON10.Write(PenaltyManuallyFar3Array)

                    '19018441
                    EXENON10.BaseStream.Position = 19018441
                    Dim PenaltyManuallyNear4Array As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    EXENON10.Write(PenaltyManuallyNear4Array)
                End If

                ' Each ListBoxAngel1 item becomes one byte at consecutive offsets from 10687409
                ' upward. With three items, item 0 goes to 10687409 and item 2 to 10687411. An
                ' empty list gives the range 0 To -1, so the loop writes nothing.
                If CheckBoxSetAngel.Checked = True Then
                    For i = 0 To ListBoxAngel1.Items.Count - 1
                        ' Selecting item i is how its text is read: with single selection,
                        ' ListBox.Text then returns the selected item's text. This also changes
                        ' what the user sees, leaving the last item selected after the loop.
                        ListBoxAngel1.SetSelected(i, True)
                        EXENON10.BaseStream.Position = 10687409 + i * 1
                        ' Each item must convert to 0 to 255, or CByte throws and leaves the bytes
                        ' written so far in place.
                        Dim Angel1Array As Byte = CByte(ListBoxAngel1.Text)
                        EXENON10.Write(Angel1Array)
                    Next

                    '10687592
                    For i = 0 To ListBoxAngel2.Items.Count - 1
                        ListBoxAngel2.SetSelected(i, True)
                        ' The same one-byte-per-item layout as above, starting at 10687592.
                        EXENON10.BaseStream.Position = 10687592 + i * 1
                        Dim Angel2Array As Byte = CByte(ListBoxAngel2.Text)
                        EXENON10.Write(Angel2Array)
                    Next

                    '10687593
                    EXENON10.BaseStream.Position = 10687593
                    ' Written after the ListBoxAngel2 loop, at the offset of that list's item 1
                    ' (10687592 + 1). When the list has two or more items, this value replaces
                    ' item 1's byte.
                    Dim NewAngel1Array As Byte = CByte(TextBoxAngel1.Text)
                    EXENON10.Write(NewAngel1Array)
                End If

                ' The intro and disable options share the base 19025576 and differ only in which
                ' list they copy, one byte per item.
                If RadioButtonIntroModdingway.Checked = True Then
                    '19025576
                    For i = 0 To ListBoxMWCinematic.Items.Count - 1
                        ListBoxMWCinematic.SetSelected(i, True)
                        EXENON10.BaseStream.Position = 19025576 + i * 1
                        Dim MWCinematic1Array As Byte = CByte(ListBoxMWCinematic.Text)
                        EXENON10.Write(MWCinematic1Array)
                    Next
                End If

                ' Runs after the intro block. If both radio buttons were checked, these items
                ' would overwrite the intro bytes at every index the two lists both reach.
                If RadioButtonDisableCinematics.Checked = True Then
                    '19025576
                    For i = 0 To ListBoxDisableKickOffCine.Items.Count - 1
                        ListBoxDisableKickOffCine.SetSelected(i, True)
                        EXENON10.BaseStream.Position = 19025576 + i * 1
                        Dim MWCinematic1Array As Byte = CByte(ListBoxDisableKickOffCine.Text)
                        EXENON10.Write(MWCinematic1Array)
                    Next

                End If

            Finally
                ' Close flushes the writer and closes the underlying file stream. That releases
                ' the file for the next block, which opens the same path again.
                EXENON10.Close()
            End Try
        End If


        ' Second manual block: the same writes as the first, with every camera offset 2656 bytes
        ' lower (16439842 - 2656 = 16437186). Penalty, angle and cinematic offsets are unchanged.
        If RadioButtonManuell.Checked = True And CheckBoxEXEnon11Load.Checked = True Then

            'EXE öffnen
            Dim EXENON11 As BinaryWriter
            ' Reopens the path from TextBoxPfad. If the first block ran, it has already closed its
            ' handle, so this unshared open does not collide with it.
            EXENON11 = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
            Try

                '16437186 --> NormalClose
                EXENON11.BaseStream.Position = 16437186
                Dim NormalCloseHeghtArray As Byte = CByte(TextBoxNormalCloseHeight.Text)
                EXENON11.Write(NormalCloseHeghtArray)

                '16437194 --> NormalClose
                EXENON11.BaseStream.Position = 16437194
                Dim NormalCloseNearArray As Byte = CByte(TextBoxNormalCloseNear.Text)
                EXENON11.Write(NormalCloseNearArray)

                '16437199 --> NormalClose
                EXENON11.BaseStream.Position = 16437199
                Dim NormalCloseFarArray As Byte = CByte(TextBoxNormalCloseFar.Text)
                EXENON11.Write(NormalCloseFarArray)

                '16437222 --> NormalMedium
                EXENON11.BaseStream.Position = 16437222
                ' Normal Medium again sits 36 bytes after Normal Close: 16437186 + 36 = 16437222,
                ' which is also 16439878 - 2656.
                Dim NormalMediumHeightArray As Byte = CByte(TextBoxNormalMediumHeight.Text)
                EXENON11.Write(NormalMediumHeightArray)

                '16437230 --> NormalMedium
                EXENON11.BaseStream.Position = 16437230
                Dim NormalMediumNearArray As Byte = CByte(TextBoxNormalMediumNear.Text)
                EXENON11.Write(NormalMediumNearArray)

                '16437235 --> NormalMedium
                EXENON11.BaseStream.Position = 16437235
                Dim NormalMediumFarArray As Byte = CByte(TextBoxNormalMediumFar.Text)
                EXENON11.Write(NormalMediumFarArray)

                '16437258 --> NormalLong
                EXENON11.BaseStream.Position = 16437258
                Dim NormalLongHeightArray As Byte = CByte(TextBoxNormalLongHeight.Text)
                EXENON11.Write(NormalLongHeightArray)

                '16437266 --> NormalLong
                EXENON11.BaseStream.Position = 16437266
                Dim NormalLongNearArray As Byte = CByte(TextBoxNormalLongNear.Text)
                EXENON11.Write(NormalLongNearArray)

                '16437271 --> NormalLong
                EXENON11.BaseStream.Position = 16437271
                Dim NormalLongFarArray As Byte = CByte(TextBoxNormalLongFar.Text)
                EXENON11.Write(NormalLongFarArray)

                '16437294 --> Normal Wide
                EXENON11.BaseStream.Position = 16437294
                Dim WideHeightArray As Byte = CByte(TextBoxWideHeight.Text)
                EXENON11.Write(WideHeightArray)

                '16437302 --> Normal Wide
                EXENON11.BaseStream.Position = 16437302
                Dim WideNearArray As Byte = CByte(TextBoxWideNear.Text)
                EXENON11.Write(WideNearArray)

                '16437307 --> Normal Wide
                EXENON11.BaseStream.Position = 16437307
                Dim WideFarArray As Byte = CByte(TextBoxWideFar.Text)
                EXENON11.Write(WideFarArray)

                '16437366 --> TV1 
                EXENON11.BaseStream.Position = 16437366
                ' TV1 keeps its 72-byte gap from Normal Wide: 16437294 + 72 = 16437366.
                Dim TV1HeightArray As Byte = CByte(TextBoxTV1Height.Text)
                EXENON11.Write(TV1HeightArray)

                '16437374 --> TV1 
                EXENON11.BaseStream.Position = 16437374
                Dim TV1NearArray As Byte = CByte(TextBoxTV1Near.Text)
                EXENON11.Write(TV1NearArray)

                '16437379 --> TV1 
                EXENON11.BaseStream.Position = 16437379
                Dim TV1FarArray As Byte = CByte(TextBoxTV1Far.Text)
                EXENON11.Write(TV1FarArray)

                '16437398 --> TV2 
                EXENON11.BaseStream.Position = 16437398
                ' TV2 keeps its 32-byte gap from TV1: 16437366 + 32 = 16437398. As before, only
                ' Height is written.
                Dim TV2HeightArray As Byte = CByte(TextBoxTV2Height.Text)
                EXENON11.Write(TV2HeightArray)

                '16437618 --> Vertical Wide
                EXENON11.BaseStream.Position = 16437618
                Dim VWideHeightArray As Byte = CByte(TextBoxVWideHeight.Text)
                EXENON11.Write(VWideHeightArray)

                '16437626 --> Vertical Wide
                EXENON11.BaseStream.Position = 16437626
                Dim VWideNearArray As Byte = CByte(TextBoxVWideNear.Text)
                EXENON11.Write(VWideNearArray)

                '16437631 --> Vertical Wide
                EXENON11.BaseStream.Position = 16437631
                Dim VWideFarArray As Byte = CByte(TextBoxVWideFar.Text)
                EXENON11.Write(VWideFarArray)

                '16437654 --> Player
                EXENON11.BaseStream.Position = 16437654
                ' Player keeps its 36-byte gap from Vertical Wide: 16437618 + 36 = 16437654.
                Dim PlayerHeightArray As Byte = CByte(TextBoxPlayerHeight.Text)
                EXENON11.Write(PlayerHeightArray)

                '16437662 --> Player
                EXENON11.BaseStream.Position = 16437662
                Dim PlayerNearArray As Byte = CByte(TextBoxPlayerNear.Text)
                EXENON11.Write(PlayerNearArray)

                '16437667 --> Player
                EXENON11.BaseStream.Position = 16437667
                Dim PlayerFarArray As Byte = CByte(TextBoxPlayerFar.Text)
                EXENON11.Write(PlayerFarArray)

                ' These dummy targets are again Near + 1 for Vertical Wide (16437626 + 1), Normal Close
                ' (16437194 + 1) and Player (16437662 + 1).
                If ComboBoxCameraType.Text = "Vertical Wide" Then
                    '16437627 --> Vertical Wide
                    EXENON11.BaseStream.Position = 16437627
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    EXENON11.Write(TextBoxDummy_Value)
                End If

                If ComboBoxCameraType.Text = "Normal Close" Then
                    '16437195 --> Normal Close 
                    EXENON11.BaseStream.Position = 16437195
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    EXENON11.Write(TextBoxDummy_Value)
                End If

                If ComboBoxCameraType.Text = "Player" Then
                    '16437663 --> Player
                    EXENON11.BaseStream.Position = 16437663
                    Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                    EXENON11.Write(TextBoxDummy_Value)
                End If

                ' Identical to the penalty writes in the first block, offsets included. If both
                ' version boxes are checked, these run again with the same values and leave the
                ' same bytes.
                If RadioButtonPenaltyModdingway.Checked = True Then
                    '19018216
                    EXENON11.BaseStream.Position = 19018216
                    Dim PenaltyMW1Array As Short = CShort(TextBoxPenaltyMW1.Text)
                    EXENON11.Write(PenaltyMW1Array)

                    '19018260
                    EXENON11.BaseStream.Position = 19018260
                    Dim PenaltyMW2Array As Short = CShort(TextBoxPenaltyMW2.Text)
                    EXENON11.Write(PenaltyMW2Array)

                    '19018277
                    EXENON11.BaseStream.Position = 19018277
                    Dim PenaltyMW3Array As Byte = CByte(TextBoxPenaltyMW3.Text)
                    EXENON11.Write(PenaltyMW3Array)

                    '19018281
                    EXENON11.BaseStream.Position = 19018281
                    Dim PenaltyMW4Array As Byte = CByte(TextBoxPenaltyMW4.Text)
                    EXENON11.Write(PenaltyMW4Array)

                    '19018284
                    EXENON11.BaseStream.Position = 19018284
                    Dim PenaltyMW5Array As Short = CShort(TextBoxPenaltyMW5.Text)
                    EXENON11.Write(PenaltyMW5Array)

                    '19018376
                    EXENON11.BaseStream.Position = 19018376
                    Dim PenaltyMW6Array As Short = CShort(TextBoxPenaltyMW1.Text)
                    EXENON11.Write(PenaltyMW6Array)

                    '19018420
                    EXENON11.BaseStream.Position = 19018420
                    Dim PenaltyMW7Array As Short = CShort(TextBoxPenaltyMW2.Text)
                    EXENON11.Write(PenaltyMW7Array)

                    '19018437
                    EXENON11.BaseStream.Position = 19018437
                    Dim PenaltyMW8Array As Byte = CByte(TextBoxPenaltyMW3.Text)
                    EXENON11.Write(PenaltyMW8Array)

                    '19018441
                    EXENON11.BaseStream.Position = 19018441
                    Dim PenaltyMW9Array As Byte = CByte(TextBoxPenaltyMW4.Text)
                    EXENON11.Write(PenaltyMW9Array)

                    '19018444
                    EXENON11.BaseStream.Position = 19018444
                    Dim PenaltyMW10Array As Short = CShort(TextBoxPenaltyMW5.Text)
                    EXENON11.Write(PenaltyMW10Array)
                End If

                ' Same two-byte Near at 19018281 and 19018441 as in the first block, so 19018282
                ' and 19018442 are overwritten here too.
                If RadioButtonPenaltyManually.Checked = True Then

                    '19018277
                    EXENON11.BaseStream.Position = 19018277
                    Dim PenaltyManuallyFar1Array As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    EXENON11.Write(PenaltyManuallyFar1Array)

                    '19018281
                    EXENON11.BaseStream.Position = 19018281
                    Dim PenaltyManuallyNear2Array As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    EXENON11.Write(PenaltyManuallyNear2Array)

                    '19018437
                    EXENON11.BaseStream.Position = 19018437
                    Dim PenaltyManuallyFar3Array As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                    EXENON11.Write(PenaltyManuallyFar3Array)

                    '19018441
                    EXENON11.BaseStream.Position = 19018441
                    Dim PenaltyManuallyNear4Array As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                    EXENON11.Write(PenaltyManuallyNear4Array)
                End If

                ' The angle offsets are not shifted for this version. Each list is walked again
                ' from item 0, selecting as it goes.
                If CheckBoxSetAngel.Checked = True Then
                    For i = 0 To ListBoxAngel1.Items.Count - 1
                        ListBoxAngel1.SetSelected(i, True)
                        EXENON11.BaseStream.Position = 10687409 + i * 1
                        Dim Angel1Array As Byte = CByte(ListBoxAngel1.Text)
                        EXENON11.Write(Angel1Array)
                    Next

                    '10687592
                    For i = 0 To ListBoxAngel2.Items.Count - 1
                        ListBoxAngel2.SetSelected(i, True)
                        EXENON11.BaseStream.Position = 10687592 + i * 1
                        Dim Angel2Array As Byte = CByte(ListBoxAngel2.Text)
                        EXENON11.Write(Angel2Array)
                    Next

                    '10687593
                    EXENON11.BaseStream.Position = 10687593
                    Dim NewAngel1Array As Byte = CByte(TextBoxAngel1.Text)
                    EXENON11.Write(NewAngel1Array)
                End If

                ' Same base 19025576 as in the first block; cinematic offsets do not follow the
                ' version check box.
                If RadioButtonIntroModdingway.Checked = True Then
                    '19025576
                    For i = 0 To ListBoxMWCinematic.Items.Count - 1
                        ListBoxMWCinematic.SetSelected(i, True)
                        EXENON11.BaseStream.Position = 19025576 + i * 1
                        Dim MWCinematic1Array As Byte = CByte(ListBoxMWCinematic.Text)
                        EXENON11.Write(MWCinematic1Array)

                    Next

                End If

                If RadioButtonDisableCinematics.Checked = True Then
                    '19025576
                    For i = 0 To ListBoxDisableKickOffCine.Items.Count - 1
                        ListBoxDisableKickOffCine.SetSelected(i, True)
                        EXENON11.BaseStream.Position = 19025576 + i * 1
                        Dim MWCinematic1Array As Byte = CByte(ListBoxDisableKickOffCine.Text)
                        EXENON11.Write(MWCinematic1Array)
                    Next

                End If

            Finally
                ' Releases the file before the dialog block, which may open the same or another
                ' path.
                EXENON11.Close()
            End Try
        End If

        '//============================================================== INI '//==============================================================
        '//============================================================== INI '//==============================================================


        If RadioButtonINI.Checked = True Then

            ' Tested on its own, independently of the manual blocks. Instead of trusting the
            ' current TextBoxPfad, it asks for the target file.
            Dim XBrowse As New OpenFileDialog
            ' The filter lists only .exe files and the dialog starts with a preset file name, but
            ' any executable can still be picked.
            XBrowse.Filter = "Bin-File (pes2011.exe)|*.exe"
            XBrowse.FileName = "pes2011.exe"
            XBrowse.Title = "Datei Öffnen"

            ' On Cancel nothing is opened or written, yet the message box after this block still
            ' appears.
            If XBrowse.ShowDialog() = DialogResult.OK Then

                ' The chosen path is stored back in TextBoxPfad, so a later manual save writes to
                ' this same file.
                TextBoxPfad.Text = XBrowse.FileName

                'exe öffnen
                Dim EXENON11 As BinaryWriter
                ' Same in-place open as the manual blocks: the file must exist and must not be
                ' held open elsewhere, and a failure here throws before the Try.
                EXENON11 = New BinaryWriter(File.Open(TextBoxPfad.Text, FileMode.Open))
                Try
                    ' The camera offsets are the first manual block's, or for the other version those
                    ' of the block just above, 2656 bytes lower.
                    Dim VersionShift As Integer = If(CheckBoxEXEnon11Load.Checked, -2656, 0)

                    '16439842 --> NormalClose
                    EXENON11.BaseStream.Position = 16439842 + VersionShift
                    Dim NormalCloseHeghtArray As Byte = CByte(TextBoxNormalCloseHeight.Text)
                    EXENON11.Write(NormalCloseHeghtArray)

                    '16439850 --> NormalClose
                    EXENON11.BaseStream.Position = 16439850 + VersionShift
                    Dim NormalCloseNearArray As Byte = CByte(TextBoxNormalCloseNear.Text)
                    EXENON11.Write(NormalCloseNearArray)

                    '16439855 --> NormalClose
                    EXENON11.BaseStream.Position = 16439855 + VersionShift
                    Dim NormalCloseFarArray As Byte = CByte(TextBoxNormalCloseFar.Text)
                    EXENON11.Write(NormalCloseFarArray)

                    '16439878 --> NormalMedium
                    EXENON11.BaseStream.Position = 16439878 + VersionShift
                    Dim NormalMediumHeightArray As Byte = CByte(TextBoxNormalMediumHeight.Text)
                    EXENON11.Write(NormalMediumHeightArray)

                    '16439886 --> NormalMedium
                    EXENON11.BaseStream.Position = 16439886 + VersionShift
                    Dim NormalMediumNearArray As Byte = CByte(TextBoxNormalMediumNear.Text)
                    EXENON11.Write(NormalMediumNearArray)

                    '16439891 --> NormalMedium
                    EXENON11.BaseStream.Position = 16439891 + VersionShift
                    Dim NormalMediumFarArray As Byte = CByte(TextBoxNormalMediumFar.Text)
                    EXENON11.Write(NormalMediumFarArray)

                    '16439914 --> NormalLong
                    EXENON11.BaseStream.Position = 16439914 + VersionShift
                    Dim NormalLongHeightArray As Byte = CByte(TextBoxNormalLongHeight.Text)
                    EXENON11.Write(NormalLongHeightArray)

                    '16439922 --> NormalLong
                    EXENON11.BaseStream.Position = 16439922 + VersionShift
                    Dim NormalLongNearArray As Byte = CByte(TextBoxNormalLongNear.Text)
                    EXENON11.Write(NormalLongNearArray)

                    '16439927 --> NormalLong
                    EXENON11.BaseStream.Position = 16439927 + VersionShift
                    Dim NormalLongFarArray As Byte = CByte(TextBoxNormalLongFar.Text)
                    EXENON11.Write(NormalLongFarArray)

                    '16439950 --> Normal Wide
                    EXENON11.BaseStream.Position = 16439950 + VersionShift
                    Dim WideHeightArray As Byte = CByte(TextBoxWideHeight.Text)
                    EXENON11.Write(WideHeightArray)

                    '16439958 --> Normal Wide
                    EXENON11.BaseStream.Position = 16439958 + VersionShift
                    Dim WideNearArray As Byte = CByte(TextBoxWideNear.Text)
                    EXENON11.Write(WideNearArray)

                    '16439963 --> Normal Wide
                    EXENON11.BaseStream.Position = 16439963 + VersionShift
                    Dim WideFarArray As Byte = CByte(TextBoxWideFar.Text)
                    EXENON11.Write(WideFarArray)

                    '16440022 --> TV1 
                    EXENON11.BaseStream.Position = 16440022 + VersionShift
                    Dim TV1HeightArray As Byte = CByte(TextBoxTV1Height.Text)
                    EXENON11.Write(TV1HeightArray)

                    '16440030 --> TV1 
                    EXENON11.BaseStream.Position = 16440030 + VersionShift
                    Dim TV1NearArray As Byte = CByte(TextBoxTV1Near.Text)
                    EXENON11.Write(TV1NearArray)

                    '16440035 --> TV1 
                    EXENON11.BaseStream.Position = 16440035 + VersionShift
                    Dim TV1FarArray As Byte = CByte(TextBoxTV1Far.Text)
                    EXENON11.Write(TV1FarArray)

                    '16440054 --> TV2 
                    EXENON11.BaseStream.Position = 16440054 + VersionShift
                    ' With CheckBoxEXEnon11Load checked, this lands on 16440054 - 2656 = 16437398,
                    ' the TV2 offset of the second manual block; unchecked, it is the first
                    ' block's 16440054.
                    Dim TV2HeightArray As Byte = CByte(TextBoxTV2Height.Text)
                    EXENON11.Write(TV2HeightArray)

                    '16440274 --> Vertical Wide
                    EXENON11.BaseStream.Position = 16440274 + VersionShift
                    Dim VWideHeightArray As Byte = CByte(TextBoxVWideHeight.Text)
                    EXENON11.Write(VWideHeightArray)

                    '16440282 --> Vertical Wide
                    EXENON11.BaseStream.Position = 16440282 + VersionShift
                    Dim VWideNearArray As Byte = CByte(TextBoxVWideNear.Text)
                    EXENON11.Write(VWideNearArray)

                    '16440287 --> Vertical Wide
                    EXENON11.BaseStream.Position = 16440287 + VersionShift
                    Dim VWideFarArray As Byte = CByte(TextBoxVWideFar.Text)
                    EXENON11.Write(VWideFarArray)

                    '16440310 --> Player
                    EXENON11.BaseStream.Position = 16440310 + VersionShift
                    Dim PlayerHeightArray As Byte = CByte(TextBoxPlayerHeight.Text)
                    EXENON11.Write(PlayerHeightArray)

                    '16440318 --> Player
                    EXENON11.BaseStream.Position = 16440318 + VersionShift
                    Dim PlayerNearArray As Byte = CByte(TextBoxPlayerNear.Text)
                    EXENON11.Write(PlayerNearArray)

                    '16440323 --> Player
                    EXENON11.BaseStream.Position = 16440323 + VersionShift
                    Dim PlayerFarArray As Byte = CByte(TextBoxPlayerFar.Text)
                    EXENON11.Write(PlayerFarArray)

                    ' The dummy offsets take the shift as well: with the check box set, Vertical
                    ' Wide's becomes 16440283 - 2656 = 16437627, matching the second manual block.
                    If ComboBoxCameraType.Text = "Vertical Wide" Then
                        '16440283 --> Vertical Wide
                        EXENON11.BaseStream.Position = 16440283 + VersionShift
                        Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                        EXENON11.Write(TextBoxDummy_Value)
                    End If

                    If ComboBoxCameraType.Text = "Normal Close" Then
                        '16439851 --> Normal Close
                        EXENON11.BaseStream.Position = 16439851 + VersionShift
                        Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                        EXENON11.Write(TextBoxDummy_Value)
                    End If

                    If ComboBoxCameraType.Text = "Player" Then
                        ' Shifted Player dummy: 16440319 - 2656 = 16437663 when
                        ' CheckBoxEXEnon11Load is checked.
                        EXENON11.BaseStream.Position = 16440319 + VersionShift
                        Dim TextBoxDummy_Value As Byte = CByte(TextBoxDummy.Text)
                        EXENON11.Write(TextBoxDummy_Value)
                    End If

                    ' Penalty offsets get no VersionShift, matching both manual blocks.
                    If RadioButtonPenaltyModdingway.Checked = True Then
                        '19018216
                        EXENON11.BaseStream.Position = 19018216
                        Dim PenaltyMW1Array As Short = CShort(TextBoxPenaltyMW1.Text)
                        EXENON11.Write(PenaltyMW1Array)

                        '19018260
                        EXENON11.BaseStream.Position = 19018260
                        Dim PenaltyMW2Array As Short = CShort(TextBoxPenaltyMW2.Text)
                        EXENON11.Write(PenaltyMW2Array)

                        '19018277
                        EXENON11.BaseStream.Position = 19018277
                        Dim PenaltyMW3Array As Byte = CByte(TextBoxPenaltyMW3.Text)
                        EXENON11.Write(PenaltyMW3Array)

                        '19018281
                        EXENON11.BaseStream.Position = 19018281
                        Dim PenaltyMW4Array As Byte = CByte(TextBoxPenaltyMW4.Text)
                        EXENON11.Write(PenaltyMW4Array)

                        '19018284
                        EXENON11.BaseStream.Position = 19018284
                        Dim PenaltyMW5Array As Short = CShort(TextBoxPenaltyMW5.Text)
                        EXENON11.Write(PenaltyMW5Array)

                        '19018376
                        EXENON11.BaseStream.Position = 19018376
                        Dim PenaltyMW6Array As Short = CShort(TextBoxPenaltyMW1.Text)
                        EXENON11.Write(PenaltyMW6Array)

                        '19018420
                        EXENON11.BaseStream.Position = 19018420
                        Dim PenaltyMW7Array As Short = CShort(TextBoxPenaltyMW2.Text)
                        EXENON11.Write(PenaltyMW7Array)

                        '19018437
                        EXENON11.BaseStream.Position = 19018437
                        Dim PenaltyMW8Array As Byte = CByte(TextBoxPenaltyMW3.Text)
                        EXENON11.Write(PenaltyMW8Array)

                        '19018441
                        EXENON11.BaseStream.Position = 19018441
                        Dim PenaltyMW9Array As Byte = CByte(TextBoxPenaltyMW4.Text)
                        EXENON11.Write(PenaltyMW9Array)

                        '19018444
                        EXENON11.BaseStream.Position = 19018444
                        Dim PenaltyMW10Array As Short = CShort(TextBoxPenaltyMW5.Text)
                        EXENON11.Write(PenaltyMW10Array)
                    End If

                    ' As in the manual blocks, this runs after the values above and writes Near as
                    ' two bytes at 19018281 and 19018441.
                    If RadioButtonPenaltyManually.Checked = True Then

                        '19018277
                        EXENON11.BaseStream.Position = 19018277
                        Dim PenaltyManuallyFar1Array As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                        EXENON11.Write(PenaltyManuallyFar1Array)

                        '19018281
                        EXENON11.BaseStream.Position = 19018281
                        Dim PenaltyManuallyNear2Array As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                        EXENON11.Write(PenaltyManuallyNear2Array)

                        '19018437
                        EXENON11.BaseStream.Position = 19018437
                        Dim PenaltyManuallyFar3Array As Byte = CByte(TextBoxPenaltyManuallyFar.Text)
                        EXENON11.Write(PenaltyManuallyFar3Array)

                        '19018441
                        EXENON11.BaseStream.Position = 19018441
                        Dim PenaltyManuallyNear4Array As Short = CShort(TextBoxPenaltyManuallyNear.Text)
                        EXENON11.Write(PenaltyManuallyNear4Array)
                    End If

                    ' Angle offsets get no VersionShift either. TextBoxAngel1 still follows the
                    ' ListBoxAngel2 loop and replaces its item 1 byte at 10687593.
                    If CheckBoxSetAngel.Checked = True Then
                        For i = 0 To ListBoxAngel1.Items.Count - 1
                            ListBoxAngel1.SetSelected(i, True)
                            EXENON11.BaseStream.Position = 10687409 + i * 1
                            Dim Angel1Array As Byte = CByte(ListBoxAngel1.Text)
                            EXENON11.Write(Angel1Array)
                        Next

                        '10687592
                        For i = 0 To ListBoxAngel2.Items.Count - 1
                            ListBoxAngel2.SetSelected(i, True)
                            EXENON11.BaseStream.Position = 10687592 + i * 1
                            Dim Angel2Array As Byte = CByte(ListBoxAngel2.Text)
                            EXENON11.Write(Angel2Array)
                        Next

                        '10687593
                        EXENON11.BaseStream.Position = 10687593
                        Dim NewAngel1Array As Byte = CByte(TextBoxAngel1.Text)
                        EXENON11.Write(NewAngel1Array)
                    End If

                    If RadioButtonIntroModdingway.Checked = True Then
                        '19025576
                        For i = 0 To ListBoxMWCinematic.Items.Count - 1
                            ListBoxMWCinematic.SetSelected(i, True)
                            EXENON11.BaseStream.Position = 19025576 + i * 1
                            Dim MWCinematic1Array As Byte = CByte(ListBoxMWCinematic.Text)
                            EXENON11.Write(MWCinematic1Array)

                        Next

                    End If

                    ' Runs after the intro loop, so at any index both lists reach, these bytes are
                    ' the ones left in the file.
                    If RadioButtonDisableCinematics.Checked = True Then
                        '19025576
                        For i = 0 To ListBoxDisableKickOffCine.Items.Count - 1
                            ListBoxDisableKickOffCine.SetSelected(i, True)
                            EXENON11.BaseStream.Position = 19025576 + i * 1
                            Dim MWCinematic1Array As Byte = CByte(ListBoxDisableKickOffCine.Text)
                            EXENON11.Write(MWCinematic1Array)
                        Next

                    End If

                Finally
                    ' Flushes and releases the chosen file whether the writes above finished or a
                    ' conversion threw.
                    EXENON11.Close()
                End Try

            End If

        End If
        ' Shown whenever the handler reaches this line, which means no file open or conversion
        ' threw. It also appears when no block ran or the dialog was cancelled.
        MessageBox.Show("pes2011.exe saved...", "Done...", MessageBoxButtons.OK)

    End Sub

End Class
End Namespace
