' Same picker as selectEXE, but its checkboxes tick CheckBoxEXEnon10Load or CheckBoxEXEnon11Load
' on CameraSetup.
Namespace Camera_Setup
Public Class selectEXEnonDVD

    Private Sub CheckBoxEXE10non_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEXE10non.CheckedChanged
        CameraSetup.CheckBoxEXEnon10Load.Checked = True
        Me.Close()
    End Sub

    Private Sub CheckBoxEXE11non_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEXE11non.CheckedChanged
        CameraSetup.CheckBoxEXEnon11Load.Checked = True
        ' Either handler closes the window, so each opening ticks at most one CameraSetup box.
        Me.Close()
    End Sub
End Class
End Namespace
