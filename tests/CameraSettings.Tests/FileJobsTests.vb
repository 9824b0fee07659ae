Imports PES2012CameraSettings

''' <summary>
''' The file jobs of CameraSettings, run through the real form on a synthetic executable file.
''' </summary>
Public Class FileJobsTests
    Implements IDisposable

    ' Each version: its open and save items, the offset W of the Wide camera's height, and for the
    ' original EXEs the replay bytes (shot, goal, foul, offside) its loader reads and its saver writes.
    Private Shared ReadOnly Versions As (Name As String, Open As Func(Of CameraSettings, ToolStripMenuItem), Save As Func(Of CameraSettings, ToolStripMenuItem), W As Integer, ReplayRead As Integer(), ReplayWrite As Integer())() = {
        ("1.00 original", Function(f) f.ToolStripOpen100Original, Function(f) f.ToolStripSave100Org, 17893462, {4981727, 4981671, 4981699, 4982205}, {4981727, 4981671, 4981699, 4982205}),
        ("1.00 cracked", Function(f) f.ToolStripOpen100Cracked, Function(f) f.ToolStripSave100Cracked, 17890390, Nothing, Nothing),
        ("1.01 original", Function(f) f.ToolStripOpen101Original, Function(f) f.ToolStripSave101Org, 17959070, {4988543, 4988487, 4988515, 4989021}, {4988543, 4988487, 4988515, 4989021}),
        ("1.01 cracked", Function(f) f.ToolStripOpen101Cracked, Function(f) f.ToolStripSave101Cracked, 17955998, Nothing, Nothing),
        ("1.02 original", Function(f) f.ToolStripOpen102Original, Function(f) f.ToolStripSave102Org, 17966798, {4996271, 4996215, 4996243, 4996749}, {4996271, 4996215, 4996243, 4996749}),
        ("1.02 cracked", Function(f) f.ToolStripOpen102Cracked, Function(f) f.ToolStripSave102Cracked, 17963726, Nothing, Nothing),
        ("1.03 original", Function(f) f.ToolStripOpen103Original, Function(f) f.ToolStripSave103Org, 17978558, {4986959, 4986903, 4986931, 5008509}, {4986959, 4986903, 4986931}),
        ("1.03 cracked", Function(f) f.ToolStripOpen103Cracked, Function(f) f.ToolStripSave103Cracked, 17975486, Nothing, Nothing),
        ("1.06 original", Function(f) f.ToolStripOpen106Original, Function(f) f.ToolStripSave106Org, 17972398, {4986959, 4986903, 4986931, 5008509}, {4986959, 4986903, 4986931}),
        ("1.06 cracked", Function(f) f.ToolStripOpen106Cracked, Function(f) f.ToolStripSave106Cracked, 17969326, Nothing, Nothing)}

    ' Each camera type in the combo's order: its block's distance from W and its five text boxes.
    Private Shared ReadOnly Types As (Name As String, Offset As Integer, Boxes As String())() = {
        ("Camera Type: Wide", 0, {"TextBoxNormalWideHeight", "TextBoxNormalwideNear", "TextBoxNormalWideFar", "TextBoxAngleWide", "TextBoxModulatorWide"}),
        ("Camera Type: Blimp", 152, {"TextBoxNormalBlimpHeight", "TextBoxNormalBlimpNear", "TextBoxNormalBlimpFar", "TextBoxAngleBlimp", "TextBoxModulatorBlimp"}),
        ("Camera Type: Pitch Side", 76, {"TextBoxPitchHeight", "TextBoxPitchNear", "TextBoxPitchFar", "TextBoxAnglePitch", "TextBoxModulatorPitch"}),
        ("Camera Type: Vertical Wide", 760, {"TextBoxVertWideHeight", "TextBoxVertWideNear", "TextBoxVertWideFar", "TextBoxAngleVertiWide", "TextBoxModulatorVertiWide"}),
        ("Camera Type: Player", 836, {"TextBoxPlayHeight", "TextBoxPlayNear", "TextBoxPlayFar", "TextBoxAnglePlayer", "TextBoxModulatorPlayer"}),
        ("Camera Type: Live Broadcasting", 380, {"TextBoxLiveBroadHeight", "TextBoxLiveBroadNear", "TextBoxLiveBroadFar", "TextBoxAngleLiveBroad", "TextBoxModulatorLiveBroad"}),
        ("Camera Type: Mid Range", -152, {"TextBoxMidRangeHeight", "TextBoxMidRangeNear", "TextBoxMidRangeFar", "TextBoxAngleMidRange", "TextBoxModulatorMidRange"}),
        ("Camera Type: Long", -76, {"TextBoxLongHeight", "TextBoxLongNear", "TextBoxLongFar", "TextBoxAnglelLong", "TextBoxModulatorLong"})}

    ' Height, near, far, angle and modulator sit at these distances inside a camera block.
    Private Shared ReadOnly Fields As Integer() = {0, 8, 13, 24, 25}

    ' The test's own temporary folder. Its files are removed after the test; its folders stay,
    ' since mono's file dialog opens next in the folder it last opened and warns if it is gone.
    Private ReadOnly TestFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so each test's
    ''' executables, backups included, are removed when it ends. The Exists check covers a test that
    ''' made no file, whose folder was never created.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(TestFolder) Then Array.ForEach(Directory.GetFiles(TestFolder, "*", SearchOption.AllDirectories), AddressOf File.Delete)
    End Sub

    ' A synthetic executable of 20 MB in a new folder of the test's; its byte at offset o is o Mod 251.
    Private Function MakeExe() As String
        ' A fresh random subfolder per call keeps apart the ten executables of a test that loops
        ' over the versions. It also gives each file its own place for the ".bak" that the backup
        ' job writes beside it.
        Dim folder = Path.Combine(TestFolder, Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        ' 20 × 1024 × 1024 = 20971520 bytes, which is above every offset the tests touch, such as
        ' the largest W plus the Player block: 17978558 + 836 + 25.
        Dim data(20 * 1024 * 1024 - 1) As Byte
        For i = 0 To data.Length - 1
            ' Because 251 is below 256, CByte never overflows, and the pattern repeats every 251
            ' bytes: offset 502 holds 0 and offset 503 holds 1.
            data(i) = CByte(i Mod 251)
        Next
        Dim exe = Path.Combine(folder, "game.exe")
        File.WriteAllBytes(exe, data)
        Return exe
    End Function

    ''' <summary>
    ''' Searches all nested containers, so a text box is found wherever it sits in the form. The
    ''' first match is taken and narrowed from Control to TextBox implicitly, so a name that is not
    ''' there throws IndexOutOfRangeException.
    ''' </summary>
    Private Shared Function Box(ByVal form As CameraSettings, ByVal name As String) As TextBox
        Return form.Controls.Find(name, True)(0)
    End Function

    ' Opens the executable through the version's open item of a new, shown form.
    Private Shared Function Open(ByVal v As (Name As String, Open As Func(Of CameraSettings, ToolStripMenuItem), Save As Func(Of CameraSettings, ToolStripMenuItem), W As Integer, ReplayRead As Integer(), ReplayWrite As Integer()), ByVal exe As String, ByVal ParamArray table() As String) As CameraSettings
        ' A new form is made for each call and shown, as a user would see it, before its items are
        ' clicked.
        Dim form As New CameraSettings()
        form.Show()
        ' The rows go into the list before the open item runs, because the open job writes this
        ' list into the file. The first test finds 17 and 42 at W − 236 and W − 235.
        form.ListBoxPES12OriginalCameras.Items.AddRange(table)
        ' The path is the only answer, so exactly one file dialog must appear; Answer then asserts
        ' that its queue is empty.
        Dialogs.Answer(Sub() v.Open(form).PerformClick(), exe)
        Return form
    End Function

    <Fact>
    Public Sub EachOpenItemReadsItsVersionAndWritesTheCameraTableAtItsBase()
        ' Labelled expected and actual lines are gathered and compared once at the end, so one
        ' failure shows every version and box that differs.
        Dim expected As New List(Of String), actual As New List(Of String)
        For Each v In Versions
            Dim exe = MakeExe()
            Using form = Open(v, exe, "17", "42")
                For Each t In Types
                    For k = 0 To 4
                        ' A box should show the byte at W + type offset + field offset. For 1.00
                        ' original, Wide height is 17893462 Mod 251 = 174, Blimp height (+152) is
                        ' 326 Mod 251 = 75, and Mid Range height (−152) is 22.
                        expected.Add(v.Name & " " & t.Boxes(k) & "=" & (v.W + t.Offset + Fields(k)) Mod 251)
                        actual.Add(v.Name & " " & t.Boxes(k) & "=" & Box(form, t.Boxes(k)).Text)
                    Next
                Next
                Dim replay = {form.TextBoxReplayShot, form.TextBoxReplayGoal, form.TextBoxReplayFoul, form.TextBoxReplayOffside}
                ' For a cracked version ReplayRead is Nothing, so the loop runs from 0 to −1 and
                ' never indexes it.
                For k = 0 To If(v.ReplayRead Is Nothing, -1, 3)
                    expected.Add(v.Name & " replay " & k & "=" & v.ReplayRead(k) Mod 251)
                    actual.Add(v.Name & " replay " & k & "=" & replay(k).Text)
                Next
                ' The file is read after opening, because the open job itself writes the table
                ' rows into it.
                Dim bytes = File.ReadAllBytes(exe)
                ' Booleans join as "True" or "False", and only originals expect the replay group
                ' enabled. The label is reduced to "loaded" when it reports the load, and the last
                ' two values are the table rows 17 and 42.
                expected.Add(v.Name & " True True True True True " & (v.ReplayRead IsNot Nothing) & " loaded 17 42")
                ' The save item's OwnerItem, the menu it hangs in, is the item whose Enabled state
                ' is compared.
                actual.Add(String.Join(" ", v.Name, form.TextBoxPfad.Text = exe, v.Save(form).OwnerItem.Enabled, form.GroupBoxCameraTye.Enabled, form.BackupPES2012exeToolStripMenuItem.Enabled,
                                       form.RestorePES2012CameraToolStripMenuItem.Enabled, form.GroupBoxReplay.Enabled, If(form.lblLoadGame.Text.Contains("EXE loaded"), "loaded", form.lblLoadGame.Text), bytes(v.W - 236), bytes(v.W - 235)))
            End Using
        Next
        Assert.Equal(expected, actual)
    End Sub

    <Fact>
    Public Sub ChoosingATypeShowsItsValuesAndAcceptCopiesThemBack()
        Dim expected As New List(Of String), actual As New List(Of String)
        ' Versions(4) is 1.02 original.
        Using form = Open(Versions(4), MakeExe())
            Dim editor = {form.NumericUpDownHeight, form.NumericUpDownNearSide, form.NumericUpDownFarSide, form.NumericUpDownCameraAngel, form.NumericUpDownCameraModulator}
            ' Types lists the combo's entries in order, so r walks all eight.
            For r = 0 To 7
                Dim t = Types(r)
                form.ComboBoxCamera.SelectedItem = t.Name
                ' After a selection, the editor must show the chosen type's five box texts; both
                ' sides are compared as joined strings.
                expected.Add(t.Name & " shows " & String.Join(",", t.Boxes.Select(Function(b) Box(form, b).Text)))
                actual.Add(t.Name & " shows " & String.Join(",", editor.Select(Function(n) n.Text)))
                For k = 0 To 4
                    ' The values 10r + k differ for each type, e.g. 70 to 74 for Long at r = 7. An
                    ' accept that wrote into another type's boxes would therefore fail the
                    ' comparison below.
                    editor(k).Value = 10 * r + k
                Next
                ' Messages belongs to the module and outlives each call, so it is emptied before
                ' each accept. That way Single sees only the box from this accept.
                Dialogs.Messages.Clear()
                ' With no answers, only a message box may open; any other dialog would Dequeue
                ' from an empty queue and throw.
                Dialogs.Answer(Sub() form.ButtonAccept.PerformClick())
                expected.Add(t.Name & " accepts " & String.Join(",", Enumerable.Range(10 * r, 5)) & " Camera Settings changed...")
                ' Only the first line of the message text is compared.
                actual.Add(t.Name & " accepts " & String.Join(",", t.Boxes.Select(Function(b) Box(form, b).Text)) & " " & Dialogs.Messages.Single().Split(ControlChars.Lf)(0))
            Next
        End Using
        Assert.Equal(expected, actual)
    End Sub

    <Fact>
    Public Sub EachSaveItemChangesExactlyTheEditedBytesOfItsVersion()
        Dim problems As New List(Of String)
        For Each v In Versions
            Dim exe = MakeExe()
            ' wanted starts as the file as made, and only the expected edits go into it, so any
            ' other changed byte is reported.
            Dim wanted = File.ReadAllBytes(exe)
            Using form = Open(v, exe)
                ' Player's block starts at W + 836.
                form.ComboBoxCamera.SelectedItem = "Camera Type: Player"
                Dim editor = {form.NumericUpDownHeight, form.NumericUpDownNearSide, form.NumericUpDownFarSide, form.NumericUpDownCameraAngel, form.NumericUpDownCameraModulator}
                For k = 0 To 4
                    editor(k).Value = 201 + k
                    ' For 1.00 original, Player height lands at 17893462 + 836 = 17894298 with the
                    ' value 201; the values 201 to 205 all fit in a byte.
                    wanted(v.W + 836 + Fields(k)) = 201 + k
                Next
                ' Original savers write the replay bytes back. For 1.03 and 1.06, ReplayWrite has
                ' three offsets, so the fourth offset the loader read is not expected to be
                ' written.
                For k = 0 To If(v.ReplayWrite Is Nothing, -1, v.ReplayWrite.Length - 1)
                    ' The expected byte is the one the loader read at the same index, so with no
                    ' replay box touched the saver writes back what was read.
                    wanted(v.ReplayWrite(k)) = v.ReplayRead(k) Mod 251
                Next
                Dialogs.Messages.Clear()
                ' Accept must come before save, because it copies the editor into the Player text
                ' boxes that the saver writes. Without it, the file would get the loaded values.
                Dialogs.Answer(Sub() form.ButtonAccept.PerformClick())
                Dialogs.Answer(Sub() v.Save(form).PerformClick())
                If Dialogs.Messages.Last() <> "Settings saved..." Then problems.Add(v.Name & " said " & Dialogs.Messages.Last())
            End Using
            ' The file is read again after the form has been disposed.
            Dim saved = File.ReadAllBytes(exe)
            For i = 0 To saved.Length - 1
                ' Every byte of the 20 MB file is compared, and each one that differs is listed.
                If saved(i) <> wanted(i) Then problems.Add(v.Name & " byte " & i & " is " & saved(i) & ", not " & wanted(i))
            Next
        Next
        Assert.Empty(problems)
    End Sub

    <Fact>
    Public Sub CancellingAnOpenItemLeavesTheFormAsItWas()
        Dim problems As New List(Of String)
        For Each v In Versions
            Using form As New CameraSettings()
                form.Show()
                ' A snapshot of what an open changes: the open item, the save menu, the camera
                ' group and the load label.
                Dim state = Function() String.Join(" ", form.OpenEXEOriginalToolStripMenuItem.Enabled, v.Save(form).OwnerItem.Enabled, form.GroupBoxCameraTye.Enabled, form.lblLoadGame.Text)
                Dim before = state()
                Try
                    ' A bare Nothing would be taken as the whole ParamArray. An array holding one
                    ' Nothing makes Answer press Cancel in the file dialog.
                    Dialogs.Answer(Sub() v.Open(form).PerformClick(), New Object() {Nothing})
                Catch ex As Exception
                    ' Catching the exception lets every version be tried; GetBaseException gives
                    ' the innermost exception's message.
                    problems.Add(v.Name & " threw " & ex.GetBaseException().Message)
                End Try
                If state() <> before Then problems.Add(v.Name & " changed the form to " & state())
            End Using
        Next
        Assert.Empty(problems)
    End Sub

    <Fact>
    Public Sub ASaveThatFailsOnABadValueLeavesTheFileFreeForTheNextSave()
        Dim problems As New List(Of String)
        For Each v In Versions
            Using form = Open(v, MakeExe())
                ' With an empty value, the save must stop with an InvalidCastException; reaching
                ' the problems line means it saved anyway.
                form.TextBoxLongFar.Text = ""
                Try
                    Dialogs.Answer(Sub() v.Save(form).PerformClick())
                    problems.Add(v.Name & " saved an empty value")
                Catch ex As InvalidCastException
                End Try
                ' With a valid value the next save must succeed; an IOException here would mean
                ' the failed save left the file open.
                form.TextBoxLongFar.Text = "5"
                Dialogs.Messages.Clear()
                Try
                    Dialogs.Answer(Sub() v.Save(form).PerformClick())
                Catch ex As IOException
                    problems.Add(v.Name & " " & ex.Message)
                End Try
                ' LastOrDefault gives Nothing when no box appeared, and Nothing differs from the
                ' text, so a save that shows nothing is reported too.
                If Dialogs.Messages.LastOrDefault() <> "Settings saved..." Then problems.Add(v.Name & " did not save again")
            End Using
        Next
        Assert.Empty(problems)
    End Sub

    <Fact>
    Public Sub OriginalSaversWriteTheReplayValuesThatTheCheckBoxesSet()
        ' 1.02 original, whose ReplayWrite holds shot, goal, foul and offside in that order.
        Dim v = Versions(4)
        Dim exe = MakeExe()
        Using form = Open(v, exe)
            form.CheckBoxReplayShot.Checked = True
            form.CheckBoxReplayGoal.Checked = True
            ' Goal ends unchecked after having been checked, so the byte expected for it, 90, is
            ' the one for its final, unchecked state.
            form.CheckBoxReplayGoal.Checked = False
            form.CheckBoxReplayOffside.Checked = True
            ' A box cleared to type a new value: empty text is no match.
            form.TextBoxReplayFoul.Text = ""
            form.TextBoxReplayFoul.Text = "51"
            Dialogs.Answer(Sub() v.Save(form).PerformClick())
        End Using
        Dim saved = File.ReadAllBytes(exe)
        ' The expected bytes follow ReplayWrite's order. CInt turns each saved Byte into an
        ' Integer to match the Integer array.
        Assert.Equal({23, 90, 51, 60}, v.ReplayWrite.Select(Function(o) CInt(saved(o))))
    End Sub

    <Fact>
    Public Sub BackupCopiesTheLoadedFileBesideIt()
        Dim exe = MakeExe()
        ' Versions(1) is 1.00 cracked.
        Using form = Open(Versions(1), exe)
            Dialogs.Messages.Clear()
            Dialogs.Answer(Sub() form.BackupPES2012exeToolStripMenuItem.PerformClick())
            Assert.Contains("Backup", Dialogs.Messages.Single())
        End Using
        ' Once the form is gone, the copy must equal the loaded file byte for byte.
        Assert.Equal(File.ReadAllBytes(exe), File.ReadAllBytes(exe & ".bak"))
    End Sub

    <Fact>
    Public Sub RestoreWritesTheOriginalCameraTableAtTheLoadedVersionsBase()
        Dim expected As New List(Of String), actual As New List(Of String)
        For Each v In Versions
            Dim exe = MakeExe()
            Using form = Open(v, exe)
                ' Open was given no rows, so the list holds just these three.
                form.ListBoxPES12OriginalCameras.Items.AddRange({"7", "8", "9"})
                Dialogs.Messages.Clear()
                Dialogs.Answer(Sub() form.RestorePES2012CameraToolStripMenuItem.PerformClick())
                expected.Add(v.Name & " 7 8 9 True")
                Dim bytes = File.ReadAllBytes(exe)
                ' Restore must write the list from W − 236 onward for every version, and its
                ' single message must mention "restored".
                actual.Add(String.Join(" ", v.Name, bytes(v.W - 236), bytes(v.W - 235), bytes(v.W - 234), Dialogs.Messages.Single().Contains("restored")))
            End Using
        Next
        Assert.Equal(expected, actual)
    End Sub

    <Fact>
    Public Sub TheDumpToolListsTheBlockAt17418391AndWritesItOneALine()
        Dim exe = MakeExe()
        ' The dump job writes its list relative to the current folder, so that folder is moved
        ' into the executable's folder. It is put back in Finally, since the current folder
        ' applies to the whole process.
        Dim folder = Environment.CurrentDirectory
        Environment.CurrentDirectory = Path.GetDirectoryName(exe)
        ' Under mono a backslash is part of the name: the list lands in a file "c:\Datei.txt" here.
        Try
            Using form As New CameraSettings()
                form.Show()
                ' A button's PerformClick does nothing while the button cannot be selected, so the
                ' tab holding the buttons is brought forward first.
                form.TabControl1.SelectedTab = form.TabPage2
                ' Button1 asks for the executable through a file dialog; Button2 then writes the
                ' list.
                Dialogs.Answer(Sub() form.Button1.PerformClick(), exe)
                form.Button2.PerformClick()
            End Using
            ' 76 lines, one per offset from 17418391, each o Mod 251: the first is 246, the fifth
            ' 250 and the sixth 0.
            Dim wanted = Enumerable.Range(17418391, 76).Select(Function(o) CStr(o Mod 251))
            Assert.Equal(wanted, File.ReadAllLines("c:\Datei.txt"))
            File.Delete("c:\Datei.txt")
        Finally
            Environment.CurrentDirectory = folder
        End Try
    End Sub
End Class
