Imports Camera_Setup

''' <summary>
''' Each test drives the form of Ui.Run through its controls and checks the file with Exe.Changes
''' against a freshly made one.
''' </summary>
Public Class JobTests
    Const Saved = "pes2011.exe saved..."

    ''' <summary>
    ''' The four keys of Exe.Base; each theory runs once per layout.
    ''' </summary>
    Public Shared ReadOnly Layouts As TheoryData(Of String) = New TheoryData(Of String) From {"DVD 1.0", "DVD 1.01", "non DVD 1.0", "non DVD 1.01"}

    <Fact>
    Public Sub Non_DVD_box_asks_for_the_version_and_the_manual_source_offers_open()
        Ui.Run(Sub(u)
                   Dim m = u.Main
                   ' The version dialog opens when the box is ticked, so its answer is queued
                   ' before the tick.
                   u.Expect(Ui.Tick("CheckBoxEXE10non"))
                   m.CheckBoxEXECrack.Checked = True
                   Assert.True(m.CheckBoxEXEnon10Load.Checked And m.OpenEXEToolStripMenuItemcracked.Available And Not m.CheckBoxEXEDVD.Enabled)
                   ' The open item is there but stays disabled until a source is chosen.
                   Assert.False(m.OpenEXEToolStripMenuItemcracked.Enabled)
                   m.RadioButtonManuell.Checked = True
                   Assert.True(m.OpenEXEToolStripMenuItemcracked.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub INI_source_without_the_file_says_so()
        ' Under the test host, Application.StartupPath is the host's folder, which has no data folder.
        Ui.Run(Sub(u)
                   u.Expect(Ui.Tick("CheckBoxEXE10"))
                   u.Main.CheckBoxEXEDVD.Checked = True
                   ' Choosing the INI source without the file reports that it is missing, leaves
                   ' the selection group open and keeps save off.
                   u.Main.RadioButtonINI.Checked = True
                   Assert.Equal({"INI File in the data folder does not exist..."}, u.Messages)
                   Assert.True(u.Main.GroupBoxSelect.Enabled)
                   Assert.False(u.Main.SaveEXEToolStripMenuItemDVD.Enabled)
               End Sub)
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Public Sub Open_reads_the_cameras_of_the_layout_the_penalty_and_the_angle(layout As String)
        Ui.Run(Sub(u)
                   Dim m = u.Main
                   Open(u, layout)
                   ' Each field must show Known at base + Rel. For DVD 1.0, Normal Close height at
                   ' 16437784 + 10 = 16437794 shows 1 + 16437794 Mod 251 = 56.
                   Assert.Equal(Rel.Select(Function(r) Known(Base(layout) + r).ToString()), Fields(m))
                   Assert.Equal(PenaltyAngle(layout).Select(Function(o) Known(o).ToString()), {m.TextBoxPenaltyManuallyFar.Text, m.TextBoxPenaltyManuallyNear.Text, m.TextBoxAngel1.Text})
                   Assert.True(m.ButtonAccept.Enabled And m.GroupBoxPenalty.Enabled And m.GroupBoxKickOffCinematics.Enabled And m.GroupBoxPES2010.Enabled And m.CheckBoxLoadEXE.Checked)
                   Assert.True(If(layout.StartsWith("DVD"), m.SaveEXEToolStripMenuItemDVD, m.SaveEXEToolStripMenuItemcracked).Enabled)
                   ' Once a file is loaded, the group for choosing the executable is locked.
                   Assert.False(m.GroupBoxSelect.Enabled)
                   Assert.Empty(u.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub Each_camera_type_shows_its_values_and_accept_copies_the_edit_back()
        Ui.Run(Sub(u)
                   Dim m = u.Main
                   Open(u, "DVD 1.0")
                   Dim f = Fields(m)
                   For i = 0 To 7
                       m.ComboBoxCameraType.SelectedIndex = i
                       Dim shown = {m.NumericUpDownHeight.Text, m.NumericUpDownNearSide.Text, m.NumericUpDownFarSide.Text}
                       ' Fields holds three values per type, except TV2, which has only its height
                       ' at 15, so the types after it shift by two: i = 6 starts at 16 and i = 7
                       ' at 19.
                       Dim k = If(i < 5, 3 * i, If(i = 5, 15, 3 * i - 2))
                       ' For TV2, near and far show empty and are disabled.
                       Assert.Equal(If(i = 5, {f(15), "", ""}, {f(k), f(k + 1), f(k + 2)}), shown)
                       Assert.Equal(i <> 5, m.NumericUpDownNearSide.Enabled And m.NumericUpDownFarSide.Enabled)
                   Next
                   ' The combo stays on index 7 after the loop, so these edits go to Player,
                   ' Fields 19 to 21.
                   m.NumericUpDownHeight.Value = 1 : m.NumericUpDownNearSide.Value = 2 : m.NumericUpDownFarSide.Value = 3
                   m.RadioButtonPenaltyManually.Checked = True
                   m.NumericUpDownPenaltyManualyHeight.Value = 40 : m.NumericUpDownPenaltyManualyNear.Value = 41
                   m.NumericUpDownCameraAngel.Value = 42
                   m.ButtonAccept.PerformClick()
                   Assert.Equal({"1", "2", "3"}, Fields(m).Skip(19))
                   ' Manual penalty height goes to the Near box and manual near to the Far box;
                   ' the angle goes to TextBoxAngel1.
                   Assert.Equal({"40", "41", "42"}, {m.TextBoxPenaltyManuallyNear.Text, m.TextBoxPenaltyManuallyFar.Text, m.TextBoxAngel1.Text})
                   Assert.Equal({"Camera Settings changed..." & vbLf & "Do not forget to save your EXE to apply the change !"}, u.Messages)
               End Sub)
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Public Sub Load_edit_accept_save_changes_exactly_the_edited_bytes(layout As String)
        ' Normal Close also writes the dummy byte after its near byte: "0" over a zero byte. The
        ' manual penalty and the angle, written back unedited, keep their bytes; the penalty's
        ' second copy, 160 bytes on, gets the same values.
        Ui.Run(Sub(u)
                   Dim m = u.Main, path = Open(u, layout), b = Base(layout), p = PenaltyAngle(layout)
                   m.NumericUpDownHeight.Value = 11 : m.NumericUpDownNearSide.Value = 22 : m.NumericUpDownFarSide.Value = 33
                   m.RadioButtonPenaltyManually.Checked = True : m.CheckBoxSetAngel.Checked = True
                   m.ButtonAccept.PerformClick()
                   Save(u)
                   ' Only the three edited Normal Close bytes and the penalty's second copy
                   ' differ; for DVD 1.0, the height lands at 16437794.
                   Assert.Equal(New Dictionary(Of Integer, Byte) From {{b + 10, 11}, {b + 18, 22}, {b + 23, 33}, {p(0) + 160, Known(p(0))}, {p(1) + 160, Known(p(1))}}, Changes(path))
                   Assert.Equal(Saved, u.Messages.Last())
               End Sub)
    End Sub

    <Fact>
    Public Sub Dummy_byte_of_non_DVD_1_01_Normal_Close_follows_its_near_byte()
        Ui.Run(Sub(u)
                   Dim path = Open(u, "non DVD 1.01")
                   u.Main.TextBoxDummy.Text = "7"
                   Save(u)
                   ' The non DVD 1.01 base is 16437176, so its near byte is at +18 = 16437194 and
                   ' the dummy follows at 16437195.
                   Assert.Equal(New Dictionary(Of Integer, Byte) From {{16437195, 7}}, Changes(path))
               End Sub)
    End Sub

    <Fact>
    Public Sub Save_writes_the_chosen_penalty_preset_or_manual_values()
        ' The preset's five values lie at MW1 + 0, 44, 61, 65 and 68, and again 160 bytes on.
        For Each preset In {("non DVD 1.0", 19018216), ("DVD 1.0", 18993568)}
            ' Each preset gets a fresh run and a fresh file.
            Ui.Run(Sub(u)
                       Dim m = u.Main, path = Open(u, preset.Item1), w = preset.Item2
                       m.TextBoxPenaltyMW1.Text = "300" : m.TextBoxPenaltyMW2.Text = "301" : m.TextBoxPenaltyMW3.Text = "5" : m.TextBoxPenaltyMW4.Text = "6" : m.TextBoxPenaltyMW5.Text = "302"
                       m.RadioButtonPenaltyModdingway.Checked = True
                       Save(u)
                       Dim expected As New Dictionary(Of Integer, Byte)
                       For Each copy In {w, w + 160}
                           ' Each pair is an offset from MW1 and its expected byte. 300 = 44 + 1 ×
                           ' 256 gives 44 then 1, 301 gives 45 and 1, and 302 gives 46 and 1; 5
                           ' and 6 take one byte each.
                           For Each v In {(0, 44), (1, 1), (44, 45), (45, 1), (61, 5), (65, 6), (68, 46), (69, 1)}
                               expected.Add(copy + v.Item1, CByte(v.Item2))
                           Next
                       Next
                       ' Changes must equal exactly these sixteen bytes, eight per copy.
                       Assert.Equal(expected, Changes(path))
                   End Sub)
        Next
        Ui.Run(Sub(u)
                   Dim m = u.Main, path = Open(u, "DVD 1.0")
                   m.RadioButtonPenaltyManually.Checked = True
                   m.NumericUpDownPenaltyManualyHeight.Value = 40 : m.NumericUpDownPenaltyManualyNear.Value = 41
                   m.ButtonAccept.PerformClick()
                   Save(u)
                   ' Manual near 41 goes to the first offset and height 40 to the one four bytes
                   ' on, each again 160 bytes later, e.g. 18993629 + 160 = 18993789.
                   Assert.Equal(New Dictionary(Of Integer, Byte) From {{18993629, 41}, {18993633, 40}, {18993789, 41}, {18993793, 40}}, Changes(path))
               End Sub)
    End Sub

    <Fact>
    Public Sub Save_writes_the_angle_tables_when_ticked()
        Ui.Run(Sub(u)
                   Dim m = u.Main, path = Open(u, "DVD 1.0")
                   m.ListBoxAngel1.Items.AddRange({"5", "6"})
                   m.ListBoxAngel2.Items.AddRange({"7", "8", "9"})
                   m.CheckBoxSetAngel.Checked = True
                   m.NumericUpDownCameraAngel.Value = 42
                   m.ButtonAccept.PerformClick()
                   Save(u)
                   ' ListBoxAngel1 lands at 10655889 and 10655890. ListBoxAngel2 lands at 10656072
                   ' to 10656074, with its middle byte replaced by the angle, 42, at Angle.
                   Assert.Equal(New Dictionary(Of Integer, Byte) From {{10655889, 5}, {10655890, 6}, {10656072, 7}, {Angle, 42}, {10656074, 9}}, Changes(path))
               End Sub)
    End Sub

    <Fact>
    Public Sub Save_writes_the_chosen_kickoff_list()
        Ui.Run(Sub(u)
                   Dim m = u.Main, path = Open(u, "non DVD 1.01")
                   m.ListBoxMWCinematic.Items.AddRange({"1", "2"})
                   m.ListBoxDisableKickOffCine.Items.Add("9")
                   m.RadioButtonIntroModdingway.Checked = True
                   Save(u)
                   Assert.Equal(New Dictionary(Of Integer, Byte) From {{19025576, 1}, {19025577, 2}}, Changes(path))
                   m.RadioButtonDisableCinematics.Checked = True
                   Save(u)
                   ' The one-item disable list overwrites only 19025576. 19025577 keeps the 2 from
                   ' the earlier save, since Changes compares with a freshly made file, not with
                   ' the last save.
                   Assert.Equal(New Dictionary(Of Integer, Byte) From {{19025576, 9}, {19025577, 2}}, Changes(path))
               End Sub)
    End Sub

    ''' <summary>
    ''' The 22 values expected from the shipped Camera.ini, in Fields order; Vertical Wide's are at
    ''' 16 to 18 and Player's at 19 to 21.
    ''' </summary>
    Private Shared ReadOnly Factory As String() = {"186", "208", "197", "230", "4", "197", "4", "46", "197", "100", "95", "197", "11", "116", "197", "95", "153", "128", "198", "193", "21", "198"}

    <Fact>
    Public Sub INI_source_fills_the_fields_from_data_Camera_ini_and_offers_save()
        WithIni(Sub() Ui.Run(Sub(u)
                                 Dim m = u.Main
                                 u.Expect(Ui.Tick("CheckBoxEXE10"))
                                 m.CheckBoxEXEDVD.Checked = True
                                 m.RadioButtonINI.Checked = True
                                 ' Choosing the INI source fills all 22 fields without opening a
                                 ' file.
                                 Assert.Equal(Factory, Fields(m))
                                 Assert.True(m.SaveEXEToolStripMenuItemDVD.Enabled And m.GroupBoxPenalty.Enabled And m.ComboBoxCameraType.Enabled)
                                 Assert.False(m.GroupBoxSelect.Enabled)
                                 Assert.Empty(u.Messages)
                             End Sub))
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Public Sub Save_from_the_INI_source_asks_for_the_executable_and_writes_the_layout_of_the_chosen_version(layout As String)
        WithIni(Sub() Ui.Run(Sub(u)
                                 ' Make creates a file without opening it, so the save must ask
                                 ' for it through the file dialog answered below.
                                 Dim m = u.Main, path = Make()
                                 Choose(u, layout)
                                 m.RadioButtonINI.Checked = True
                                 u.Expect(Ui.PickFile(path))
                                 Save(u)
                                 Dim now = File.ReadAllBytes(path)
                                 ' The INI values must land at the chosen layout's base plus Rel.
                                 Assert.Equal(Factory, Rel.Select(Function(r) now(Base(layout) + r).ToString()))
                                 Assert.Equal(path, m.TextBoxPfad.Text)
                                 Assert.Equal(Saved, u.Messages.Last())
                             End Sub))
    End Sub

    <Fact>
    Public Sub Restore_needs_a_loaded_EXE_then_puts_the_factory_values_into_the_fields()
        Ui.Run(Sub(u)
                   Dim m = u.Main
                   ' Without a loaded file, restore only shows a message.
                   m.RestoreOriginalSettingsToolStripMenuItem.PerformClick()
                   Assert.Equal({"please load your EXE..."}, u.Messages)
                   Open(u, "DVD 1.0")
                   Dim shown As String() = Nothing
                   ' The restore dialog is answered by choosing Vertical Wide and recording the
                   ' values it shows before accepting.
                   u.Expect(Sub(f)
                                Dim r = CType(f, restore)
                                r.ComboBoxCameraTypeRestore.Text = "Vertical Wide"
                                shown = {r.NumericUpDownHeightRestore.Text, r.NumericUpDownNearSideRestore.Text, r.NumericUpDownFarSideRestore.Text}
                                r.ButtonAcceptRestore.PerformClick()
                            End Sub)
                   m.RestoreOriginalSettingsToolStripMenuItem.PerformClick()
                   Assert.Equal({"153", "128", "198"}, shown)
                   ' Accept copies those values into Vertical Wide's fields, 16 to 18.
                   Assert.Equal(shown, Fields(m).Skip(16).Take(3))
                   Assert.Equal("Camera Settings restored..." & vbLf & "Do not forget to save your EXE to apply the change !", u.Messages.Last())
               End Sub)
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Public Sub Import_of_the_2010_camera_writes_its_list_at_the_table_base_and_reads_it_back(layout As String)
        Ui.Run(Sub(u)
                   Dim m = u.Main, path = Open(u, layout)
                   ' 492 items, with item i set to 1 + i Mod 200, so every value lies from 1 to
                   ' 200.
                   m.ListBoxPES2010Camera.Items.AddRange(Enumerable.Range(0, 492).Select(Function(i) CStr(1 + i Mod 200)).ToArray())
                   m.CheckBoximportPES10.Checked = True
                   Assert.Equal(Rel.Select(Function(r) CStr(1 + r Mod 200)), Fields(m))
                   ' Every changed byte at base + i must hold 1 + i Mod 200, so list item i went
                   ' to base + i; e.g. Rel 442 holds 43. Bytes where the list and Known agree do
                   ' not appear in Changes.
                   Assert.All(Changes(path), Sub(c) Assert.Equal(CByte(1 + (c.Key - Base(layout)) Mod 200), c.Value))
                   Assert.False(m.CheckBoximportPES10.Enabled)
                   Assert.Equal("PES 2010 Kamera imported", u.Messages.Last())
               End Sub)
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Public Sub Restore_of_the_2011_camera_writes_its_list_at_the_table_base_and_reads_it_back(layout As String)
        Ui.Run(Sub(u)
                   Dim m = u.Main, path = Open(u, layout)
                   m.ListBoxPES2011Camera.Items.AddRange(Enumerable.Range(0, 492).Select(Function(i) CStr(1 + i Mod 200)).ToArray())
                   m.RestorePES2011CameraToolStripMenuItem.PerformClick()
                   ' The fields read back the written list: Rel 10 shows 11.
                   Assert.Equal(Rel.Select(Function(r) CStr(1 + r Mod 200)), Fields(m))
                   Assert.All(Changes(path), Sub(c) Assert.Equal(CByte(1 + (c.Key - Base(layout)) Mod 200), c.Value))
                   Assert.Equal("PES 2011 Kamera restored", u.Messages.Last())
               End Sub)
    End Sub

    <Fact>
    Public Sub Preview_links_open_their_picture_from_the_data_folder_and_close()
        Ui.Run(Sub(u)
                   Dim pictures As New List(Of String)
                   For Each link In {u.Main.LinkLabelPenalty, u.Main.LinkLabelMWCinematics}
                       u.Expect(Sub(f)
                                    pictures.Add(CType(f.Controls("PictureBox1"), PictureBox).ImageLocation)
                                    CType(f.Controls("ButtonClosePreview"), Button).PerformClick()
                                End Sub)
                       ' LinkLabel has no PerformClick, so its protected OnLinkClicked is invoked
                       ' by reflection with the label's first link, as a click would.
                       GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                   Next
                   Assert.Equal({Application.StartupPath & "/data/pic/penalty.jpg", Application.StartupPath & "/data/pic/aerialcam.jpg"}, pictures)
                   ' Closing each preview leaves only the main form open.
                   Assert.Equal(1, Application.OpenForms.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub Button1_writes_the_disable_list_one_item_a_line()
        Ui.Run(Sub(u)
                   Open(u, "DVD 1.0")
                   u.Main.ListBoxDisableKickOffCine.Items.AddRange({"3", "4"})
                   ' The list lands in Datei.txt of the current folder.
                   Dim here = Environment.CurrentDirectory, folder = IO.Path.GetDirectoryName(Make())
                   Environment.CurrentDirectory = folder
                   Try
                       u.Main.Button1.PerformClick()
                   Finally
                       ' The current folder applies to the whole process, so it is restored before
                       ' the asserts.
                       Environment.CurrentDirectory = here
                   End Try
                   Assert.Equal({"3", "4"}, File.ReadAllLines(IO.Path.Combine(folder, "Datei.txt")))
                   File.Delete(IO.Path.Combine(folder, "Datei.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Close_ends_the_program()
        Ui.Run(Sub(u)
                   u.Main.CloseToolStripMenuItem.PerformClick()
                   ' Close must leave no form open.
                   Assert.Equal(0, Application.OpenForms.Count)
               End Sub)
    End Sub
End Class
