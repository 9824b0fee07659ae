' Displays a stored penalty camera image when the form loads, and closes the form from its button.
Namespace Camera_Setup
Public Class penaltypreview

    ''' <summary>
    ''' The image path is relative to the program's startup folder.
    ''' </summary>
    Private Sub penaltypreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' picture of penalty camera view
        PictureBox1.ImageLocation = Application.StartupPath + "/data/pic/penalty.jpg"
    End Sub

    Private Sub ButtonClosePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClosePreview.Click
        Me.Close()
    End Sub
End Class
End Namespace
