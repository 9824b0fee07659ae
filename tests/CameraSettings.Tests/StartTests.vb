Imports PES2012CameraSettings

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Like the file job tests, these answer dialogs through Dialogs. The assembly attribute above
''' keeps all tests serial, since they share Dialogs.Messages and the default form instance.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheProgramOpensItsMainFormLockedOnWideAndCloseEndsIt()
        ' The program runs in a domain of its own, as in its own process: ending it ends the
        ' message loops of that domain only.
        Dim program = AppDomain.CreateDomain("program", Nothing, AppDomain.CurrentDomain.SetupInformation)
        ' DoCallBack returns only when the program's Run returns, which happens after the timer
        ' has closed the main form.
        program.DoCallBack(AddressOf RunTheProgram)
        ' The values come across the domain boundary as data set by RunTheProgram: visibility, the
        ' three group boxes' Enabled states, and the combo text.
        Assert.Equal("True,False,False,False,Camera Type: Wide", program.GetData("seen"))
        AppDomain.Unload(program)
    End Sub

    ''' <summary>
    ''' Shared, so the delegate passed to DoCallBack refers to no test instance.
    ''' </summary>
    Private Shared Sub RunTheProgram()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim main = My.MyProject.Forms.CameraSettings
                                   AppDomain.CurrentDomain.SetData("seen", String.Join(",", main.Visible, main.GroupBoxCameraTye.Enabled, main.GroupBoxReplay.Enabled, main.GroupBoxBlur.Enabled, main.ComboBoxCamera.Text))
                                   main.CloseToolStripMenuItem.PerformClick()
                               End Sub
        timer.Start()
        ' Run starts the program's application framework with no arguments; the timer above fires
        ' once its message loop runs.
        My.MyProject.Application.Run(New String() {})
    End Sub

    <Fact>
    Public Sub ImportCopiesTheChosenCameraIntoTheEditorAndNothingFromAnEmptyList()
        ' This is the default instance, shared by tests in this domain, so it is closed at the
        ' end.
        Dim main = My.MyProject.Forms.CameraSettings
        main.Show()
        Dim pick = Function(name As String) New Action(Of Form)(Sub(dialog)
                                                                     CType(dialog, ImportCameras).ListBoxCameraNames.SelectedItem = name
                                                                     CType(dialog, ImportCameras).ButtonImport.PerformClick()
                                                                 End Sub)
        ' Ticking the box opens the import dialog, answered by picking Player; that camera's
        ' height, near and far reach the editor.
        Dialogs.Answer(Sub() main.CheckBoximportPES11.Checked = True, pick("Player"))
        Dim editor = Function() String.Join(",", main.NumericUpDownHeight.Text, main.NumericUpDownNearSide.Text, main.NumericUpDownFarSide.Text)
        Assert.Equal("193,21,198", editor())
        Dialogs.Answer(Sub() main.CheckBoximportPES10.Checked = True, pick("Wide"))
        ' A second import, picking Wide, must leave the editor as it was.
        Assert.Equal("193,21,198", editor())
        main.Close()
    End Sub

    <Fact>
    Public Sub AboutAndReadmeShowTheProgramAndTheGuide()
        Using main As New CameraSettings()
            main.Show()
            Dim shown As New List(Of String)
            Dim keep = New Action(Of Form)(Sub(dialog)
                                               ' The texts of the dialog's top-level controls,
                                               ' joined, record what it showed before it is closed.
                                               shown.Add(String.Join(" ", dialog.Controls.OfType(Of Control).Select(Function(c) c.Text)))
                                               dialog.Close()
                                           End Sub)
            Dialogs.Answer(Sub() main.AboutToolStripMenuItem.PerformClick(), keep)
            Dialogs.Answer(Sub() main.ReadmeToolStripMenuItem.PerformClick(), keep)
            Assert.StartsWith("CameraSettings 1.0.0", shown(0))
            Assert.Contains("Open EXE original", shown(1))
        End Using
    End Sub
End Class
