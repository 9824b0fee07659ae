' Shows a preview picture loaded from the application folder and closes when its button is
' pressed.
Namespace Camera_Setup
Partial Public Class cinematicpreview

    Private Sub ButtonClosePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClosePreview.Click

        Close()
    End Sub

    Private Sub cinematicpreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The path is built from StartupPath, so the image must sit under data/pic beside the
        ' executable.
        PictureBox1.ImageLocation = Application.StartupPath & "/data/pic/aerialcam.jpg"
    End Sub
End Class
End Namespace
