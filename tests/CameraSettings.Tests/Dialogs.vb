Imports System.Reflection

''' <summary>
''' Answers the modal windows that an action opens, from a timer on the test's own thread: a file
''' dialog gets the next path of the answers and is opened (Nothing cancels it), a message box's text is kept in
''' Messages and the box closed, and any other dialog is handed to the next answer, an Action(Of Form).
''' </summary>
Friend Module Dialogs
    Public ReadOnly Messages As New List(Of String)

    Public Sub Answer(ByVal action As Action, ByVal ParamArray answers() As Object)
        Dim queue As New Queue(Of Object)(answers)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   Select Case dialog.GetType().Name
                                       Case "MessageBoxForm"
                                           Messages.Add(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog))
                                           dialog.Close()
                                       Case "DialogForm"
                                           Dim path = queue.Dequeue()
                                           If path IsNot Nothing Then dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                           dialog.Controls.OfType(Of Button).First(Function(b) b.Text = If(path Is Nothing, "Cancel", "Open")).PerformClick()
                                       Case Else
                                           CType(queue.Dequeue(), Action(Of Form))(dialog)
                                   End Select
                                   timer.Start()
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Assert.Empty(queue)
    End Sub
End Module
