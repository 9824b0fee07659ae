' Sets up the form's starting state and closes the program: on load it selects the wide camera
' text, disables the settings groups and the save, backup and restore menu items, and highlights
' five numeric inputs in yellow. The Close menu item ends the application.
Namespace PES2012CameraSettings
Partial Public Class CameraSettings
    Inherits System.Windows.Forms.Form

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        ' Application.Exit stops every message loop in the application, not only this form.
        Application.Exit()
    End Sub

    Private Sub CameraSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxCamera.Text = "Camera Type: Wide"
        ' These groups and the save items stay disabled until other code enables them.
        GroupBoxCameraTye.Enabled = False
        GroupBoxBlur.Enabled = False
        GroupBoxReplay.Enabled = False
        SaveEXEOriginalToolStripMenuItem.Enabled = False
        SaveEXECrackedToolStripMenuItem.Enabled = False
        NumericUpDownCameraAngel.BackColor = Color.Yellow
        NumericUpDownFarSide.BackColor = Color.Yellow
        NumericUpDownHeight.BackColor = Color.Yellow
        NumericUpDownNearSide.BackColor = Color.Yellow
        NumericUpDownCameraModulator.BackColor = Color.Yellow

        RestorePES2012CameraToolStripMenuItem.Enabled = False
        BackupPES2012exeToolStripMenuItem.Enabled = False
    End Sub
End Class
End Namespace
