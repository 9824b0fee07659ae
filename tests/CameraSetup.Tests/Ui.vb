Imports System.Reflection
Imports System.Threading
Imports Camera_Setup

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on its own thread with the program's main form, as a user would meet it. The
''' program's default instances (My.Forms) belong to the thread that first asks for them, so the
''' form shown here is the one the dialogs reach through CameraSetup.CheckBoxLoadEXE and the like.
''' Modal windows are answered from a timer: message boxes get OK and their text is kept in
''' Messages; any other window gets the next queued answer.
''' </summary>
Friend Class Ui
    Friend Main As CameraSetup
    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Seen As New HashSet(Of Form)

    Shared Sub Run(body As Action(Of Ui))
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim u As New Ui With {.Main = My.MyProject.Forms.CameraSetup}
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 20}
                                AddHandler timer.Tick, AddressOf u.Answer
                                Try
                                    u.Main.Show()
                                    timer.Start()
                                    body(u)
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    timer.Dispose()
                                    u.Main.Dispose()
                                    If Directory.Exists(Exe.Folder) Then Array.ForEach(Directory.GetFiles(Exe.Folder, "*", SearchOption.AllDirectories), AddressOf File.Delete)
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Queues the answer for the next window other than a message box.</summary>
    Sub Expect(answer As Action(Of Form))
        Answers.Enqueue(answer)
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        ' Only the newest window takes input: a dialog that shows a message box from its Load waits
        ' beneath it.
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault()
        If f Is Nothing OrElse f Is Main OrElse Not f.Visible OrElse Not Seen.Add(f) Then Return
        Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then
            Messages.Add(CStr(text.GetValue(f)))
            f.Close()
        ElseIf Answers.Count > 0 Then
            ' Answered after this tick, so that a message box the answer opens gets its own tick.
            Dim answer = Answers.Dequeue()
            f.BeginInvoke(Sub() answer(f))
        Else
            Messages.Add("unexpected " & f.Text)
            f.Close()
        End If
    End Sub

    ''' <summary>Answers a file dialog with this path.</summary>
    Shared Function PickFile(path As String) As Action(Of Form)
        Return Sub(f)
                   All(f).OfType(Of ComboBox).First(Function(c) c.Text = "pes2011.exe").Text = path
                   All(f).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>Answers a dialog by ticking its check box of that name.</summary>
    Shared Function Tick(name As String) As Action(Of Form)
        Return Sub(f) CType(f.Controls(name), CheckBox).Checked = True
    End Function

    Shared Function All(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) All(k)).Concat({c})
    End Function
End Class
