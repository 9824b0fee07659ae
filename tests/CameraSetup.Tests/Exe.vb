''' <summary>
''' A synthetic executable file made at run time: 20 MB of zeros with a known byte at every offset
''' the program reads (the cameras of the four layouts, the manual penalty and the angle).
''' </summary>
Friend Module Exe
    ''' <summary>Camera offsets from the table base, in the order of Fields: Normal Close to Player.</summary>
    Friend ReadOnly Rel As Integer() = {10, 18, 23, 46, 54, 59, 82, 90, 95, 118, 126, 131, 190, 198, 203, 222, 442, 450, 455, 478, 486, 491}
    Friend ReadOnly Base As New Dictionary(Of String, Integer) From {{"DVD 1.0", 16437784}, {"DVD 1.01", 16440248}, {"non DVD 1.0", 16439832}, {"non DVD 1.01", 16437176}}
    ''' <summary>Manual penalty Far and Near, and the angle, where the DVD and the non-DVD saves write them.</summary>
    Friend ReadOnly DVDPenaltyAngle As Integer() = {18993629, 18993633, 10656073}, NonDVDPenaltyAngle As Integer() = {19018277, 19018281, 10687593}
    Friend Const Angle = 10656073

    Function PenaltyAngle(layout As String) As Integer()
        Return If(layout.StartsWith("DVD"), DVDPenaltyAngle, NonDVDPenaltyAngle)
    End Function

    Function Known(offset As Integer) As Byte
        Return CByte(1 + offset Mod 251)
    End Function

    ''' <summary>
    ''' The folder of the synthetic files. Ui.Run removes its files after each test; its folders
    ''' stay, since mono's file dialog opens next in the folder it last opened and warns if it is gone.
    ''' </summary>
    Friend ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "camerasetup-" & Guid.NewGuid().ToString("N"))

    Function Made() As Byte()
        Dim bytes(20 * 1024 * 1024 - 1) As Byte
        For Each o In Base.Values.SelectMany(Function(b) Rel.Select(Function(r) b + r)).Concat(DVDPenaltyAngle).Concat(NonDVDPenaltyAngle)
            bytes(o) = Known(o)
        Next
        Return bytes
    End Function

    Function Make() As String
        Dim path = IO.Path.Combine(Folder, Guid.NewGuid().ToString("N"), "pes2011.exe")
        Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        File.WriteAllBytes(path, Made())
        Return path
    End Function

    ''' <summary>The bytes of the file that differ from a freshly made one, by offset.</summary>
    Function Changes(path As String) As Dictionary(Of Integer, Byte)
        Dim now = File.ReadAllBytes(path), made = Exe.Made()
        Return Enumerable.Range(0, now.Length).Where(Function(i) now(i) <> made(i)).ToDictionary(Function(i) i, Function(i) now(i))
    End Function

    Function Fields(m As Camera_Setup.CameraSetup) As String()
        Return {m.TextBoxNormalCloseHeight, m.TextBoxNormalCloseNear, m.TextBoxNormalCloseFar, m.TextBoxNormalMediumHeight, m.TextBoxNormalMediumNear, m.TextBoxNormalMediumFar,
                m.TextBoxNormalLongHeight, m.TextBoxNormalLongNear, m.TextBoxNormalLongFar, m.TextBoxWideHeight, m.TextBoxWideNear, m.TextBoxWideFar,
                m.TextBoxTV1Height, m.TextBoxTV1Near, m.TextBoxTV1Far, m.TextBoxTV2Height, m.TextBoxVWideHeight, m.TextBoxVWideNear, m.TextBoxVWideFar,
                m.TextBoxPlayerHeight, m.TextBoxPlayerNear, m.TextBoxPlayerFar}.Select(Function(t) t.Text).ToArray()
    End Function

    ''' <summary>
    ''' Chooses the executable as a user does (the DVD or non-DVD box, then its version), the
    ''' manual source, and opens a fresh synthetic file; returns its path.
    ''' </summary>
    Function Open(u As Ui, layout As String) As String
        Dim m = u.Main, path = Make(), dvd = Choose(u, layout)
        m.RadioButtonManuell.Checked = True
        u.Expect(Ui.PickFile(path))
        If dvd Then m.OpenEXEToolStripMenuItemDVD.PerformClick() Else m.OpenEXEToolStripMenuItemcracked.PerformClick()
        Return path
    End Function

    ''' <summary>Ticks the DVD or non-DVD box and answers its version dialog; returns whether it is DVD.</summary>
    Function Choose(u As Ui, layout As String) As Boolean
        Dim dvd = layout.StartsWith("DVD")
        u.Expect(Ui.Tick("CheckBoxEXE1" & If(layout.EndsWith("1.0"), "0", "1") & If(dvd, "", "non")))
        If dvd Then u.Main.CheckBoxEXEDVD.Checked = True Else u.Main.CheckBoxEXECrack.Checked = True
        Return dvd
    End Function

    ''' <summary>
    ''' Runs body with the shipped data/Camera.ini in Application.StartupPath, where the program
    ''' looks for it. Under the test host that is the host's folder, not the program's, so the file
    ''' is put there for the test and removed after it.
    ''' </summary>
    Sub WithIni(body As Action)
        Dim folder = IO.Path.Combine(Application.StartupPath, "data")
        Directory.CreateDirectory(folder)
        File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Camera.ini"), IO.Path.Combine(folder, "Camera.ini"), True)
        Try
            body()
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    Sub Save(u As Ui)
        If u.Main.CheckBoxEXEDVD.Checked Then u.Main.SaveEXEToolStripMenuItemDVD.PerformClick() Else u.Main.SaveEXEToolStripMenuItemcracked.PerformClick()
    End Sub
End Module
