' Picker window: ticking either checkbox ticks the matching Load checkbox on the CameraSetup form,
' then closes this window.
Namespace Camera_Setup
Public Class selectEXE

    Private Sub CheckBoxEXE10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEXE10.CheckedChanged
        CameraSetup.CheckBoxEXE10Load.Checked = True
        ' Closing at once means only the first choice counts.
        Me.Close()
    End Sub

    Private Sub CheckBoxEXE11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEXE11.CheckedChanged
        CameraSetup.CheckBoxEXE11Load.Checked = True
        Me.Close()
    End Sub
End Class
End Namespace
