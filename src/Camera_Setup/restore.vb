' Lets the user put one camera preset back to the values held in this form's own text boxes, then
' hands them to the CameraSetup form. On load the form checks CameraSetup's load checkbox and
' shuts at once if it is unticked. Picking a preset in the combo box shows that preset's height,
' near and far values in three read-only spinners. Accept copies only the chosen preset's values
' into the matching CameraSetup text boxes and closes. CameraSetup is reached through its form
' name, so the edits land on whatever instance that name resolves to.
Namespace Camera_Setup
Public Class restore

    ''' <summary>
    ''' Guards the whole form, because the restore only makes sense once CameraSetup has an EXE
    ''' loaded.
    ''' </summary>
    Private Sub restore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CameraSetup.CheckBoxLoadEXE.Checked = True Then
            ' Sets "Normal Close" as the starting choice, so the combo box begins on a named
            ' preset rather than blank.
            ComboBoxCameraTypeRestore.Text = "Normal Close"
            ' The spinners are disabled because they only preview values; what Accept writes comes
            ' from the text boxes, not from these controls.
            NumericUpDownHeightRestore.Enabled = False
            NumericUpDownNearSideRestore.Enabled = False
            NumericUpDownFarSideRestore.Enabled = False
        Else
            ' Closing inside Load ends the form before the user can touch any preset.
            MessageBox.Show("please load your EXE...", "Done...", MessageBoxButtons.OK)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each branch compares the exact combo text, so the labels here must match the combo items and
    ''' the Accept handler character for character; any other text leaves the previews unchanged.
    ''' </summary>
    Private Sub ComboBoxCameraTypeRestore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCameraTypeRestore.SelectedIndexChanged
        If ComboBoxCameraTypeRestore.Text = "Normal Close" Then
            NumericUpDownHeightRestore.Text = TextBoxNormalCloseHeight.Text
            NumericUpDownNearSideRestore.Text = TextBoxNormalCloseNear.Text
            NumericUpDownFarSideRestore.Text = TextBoxNormalCloseFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Normal Medium" Then
            NumericUpDownHeightRestore.Text = TextBoxNormalMediumHeight.Text
            NumericUpDownNearSideRestore.Text = TextBoxNormalMediumNear.Text
            NumericUpDownFarSideRestore.Text = TextBoxNormalMediumFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Normal Long" Then
            NumericUpDownHeightRestore.Text = TextBoxNormalLongHeight.Text
            NumericUpDownNearSideRestore.Text = TextBoxNormalLongNear.Text
            NumericUpDownFarSideRestore.Text = TextBoxNormalLongFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Wide" Then
            NumericUpDownHeightRestore.Text = TextBoxWideHeight.Text
            NumericUpDownNearSideRestore.Text = TextBoxWideNear.Text
            NumericUpDownFarSideRestore.Text = TextBoxWideFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Broadcasting 1" Then
            NumericUpDownHeightRestore.Text = TextBoxTV1Height.Text
            NumericUpDownNearSideRestore.Text = TextBoxTV1Near.Text
            NumericUpDownFarSideRestore.Text = TextBoxTV1Far.Text
        End If
        ' "Broadcasting 2" has only a height value, so the near and far previews are blanked
        ' rather than left showing the last preset's numbers.
        If ComboBoxCameraTypeRestore.Text = "Broadcasting 2" Then
            NumericUpDownHeightRestore.Text = TextBoxTV2Height.Text
            NumericUpDownNearSideRestore.Text = ""
            NumericUpDownFarSideRestore.Text = ""
        End If
        If ComboBoxCameraTypeRestore.Text = "Vertical Wide" Then
            NumericUpDownHeightRestore.Text = TextBoxVWideHeight.Text
            NumericUpDownNearSideRestore.Text = TextBoxVWideNear.Text
            NumericUpDownFarSideRestore.Text = TextBoxVWideFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Player" Then
            NumericUpDownHeightRestore.Text = TextBoxPlayerHeight.Text
            NumericUpDownNearSideRestore.Text = TextBoxPlayerNear.Text
            NumericUpDownFarSideRestore.Text = TextBoxPlayerFar.Text
        End If
    End Sub

    ''' <summary>
    ''' At most one branch can match, since the preset labels differ, so exactly one group of
    ''' CameraSetup fields is overwritten and every other preset there is left alone.
    ''' </summary>
    Private Sub ButtonAcceptRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAcceptRestore.Click
        If ComboBoxCameraTypeRestore.Text = "Normal Close" Then
            CameraSetup.TextBoxNormalCloseHeight.Text = TextBoxNormalCloseHeight.Text
            CameraSetup.TextBoxNormalCloseNear.Text = TextBoxNormalCloseNear.Text
            CameraSetup.TextBoxNormalCloseFar.Text = TextBoxNormalCloseFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Normal Medium" Then
            CameraSetup.TextBoxNormalMediumHeight.Text = TextBoxNormalMediumHeight.Text
            CameraSetup.TextBoxNormalMediumNear.Text = TextBoxNormalMediumNear.Text
            CameraSetup.TextBoxNormalMediumFar.Text = TextBoxNormalMediumFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Normal Long" Then
            CameraSetup.TextBoxNormalLongHeight.Text = TextBoxNormalLongHeight.Text
            CameraSetup.TextBoxNormalLongNear.Text = TextBoxNormalLongNear.Text
            CameraSetup.TextBoxNormalLongFar.Text = TextBoxNormalLongFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Wide" Then
            CameraSetup.TextBoxWideHeight.Text = TextBoxWideHeight.Text
            CameraSetup.TextBoxWideNear.Text = TextBoxWideNear.Text
            CameraSetup.TextBoxWideFar.Text = TextBoxWideFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Broadcasting 1" Then
            CameraSetup.TextBoxTV1Height.Text = TextBoxTV1Height.Text
            CameraSetup.TextBoxTV1Near.Text = TextBoxTV1Near.Text
            CameraSetup.TextBoxTV1Far.Text = TextBoxTV1Far.Text
        End If
        ' Only the height is copied for this preset, which matches the preview handler that shows
        ' no near or far value for it.
        If ComboBoxCameraTypeRestore.Text = "Broadcasting 2" Then
            CameraSetup.TextBoxTV2Height.Text = TextBoxTV2Height.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Vertical Wide" Then
            CameraSetup.TextBoxVWideHeight.Text = TextBoxVWideHeight.Text
            CameraSetup.TextBoxVWideNear.Text = TextBoxVWideNear.Text
            CameraSetup.TextBoxVWideFar.Text = TextBoxVWideFar.Text
        End If
        If ComboBoxCameraTypeRestore.Text = "Player" Then
            CameraSetup.TextBoxPlayerHeight.Text = TextBoxPlayerHeight.Text
            CameraSetup.TextBoxPlayerNear.Text = TextBoxPlayerNear.Text
            CameraSetup.TextBoxPlayerFar.Text = TextBoxPlayerFar.Text
        End If
        ' Chr(10) puts the reminder on a second line. The message appears even when no branch
        ' matched, because it sits outside every If.
        MessageBox.Show("Camera Settings restored..." & Chr(10) & "Do not forget to save your EXE to apply the change !", "Done...", MessageBoxButtons.OK)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without copying anything, so CameraSetup keeps its current values.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
