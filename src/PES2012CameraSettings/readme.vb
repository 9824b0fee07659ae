Imports System.IO
Namespace PES2012CameraSettings
''' <summary>
''' Shows docs/Readme.txt from the program's folder, read-only, with a button that closes it.
''' </summary>
Public Class readme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The text box is multiline and read-only, so the loaded text can be scrolled vertically but
    ''' not edited.
    ''' </summary>
    Friend WithEvents TextBoxReadme As New TextBox With {.Location = New Point(12, 12), .Size = New Size(560, 380), .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}
    Friend WithEvents ButtonClose As New Button With {.Location = New Point(497, 402), .Size = New Size(75, 23), .Text = "Close"}

    ''' <summary>
    ''' The constructor only lays out the controls; the text box stays empty until the Load event
    ''' fires.
    ''' </summary>
    Public Sub New()
        Text = "Readme"
        ClientSize = New Size(584, 437)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(TextBoxReadme)
        Controls.Add(ButtonClose)
    End Sub

    Private Sub readme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The path starts from the program's base directory, not the working directory.
        ' ReadAllText throws if docs/Readme.txt is missing, so the Load handler fails then.
        TextBoxReadme.Text = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "docs", "Readme.txt"))
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub
End Class
End Namespace
