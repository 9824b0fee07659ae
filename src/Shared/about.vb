''' <summary>
''' The About dialog of both programs: the program's name and version, and a button that closes it.
''' </summary>
Public Class about
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelProduct As New Label With {.Location = New Point(12, 12), .AutoSize = True}
    Friend WithEvents ButtonClose As New Button With {.Location = New Point(12, 44), .Size = New Size(75, 23), .Text = "OK"}

    Public Sub New()
        Text = "About"
        ClientSize = New Size(260, 80)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        LabelProduct.Text = Application.ProductName & " " & Application.ProductVersion
        AcceptButton = ButtonClose
        Controls.Add(LabelProduct)
        Controls.Add(ButtonClose)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub
End Class
