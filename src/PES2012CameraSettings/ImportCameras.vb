Namespace PES2012CameraSettings
''' <summary>
''' The import dialog of pes2010_Cameras and pes2011_Cameras: it lists the eight cameras of the
''' older game, and Accept copies the chosen camera's height, near and far from its list on the
''' main form (ListBoxPES10... or ListBoxPES11...) into the main form's editor. The user then
''' presses Accept there to give them to the selected camera type.
''' </summary>
Public Class ImportCameras
    Inherits System.Windows.Forms.Form

    ' The lists on the main form are named this prefix followed by the camera's name.
    Private ReadOnly ListPrefix As String

    Friend WithEvents ListBoxCameraNames As New ListBox With {.Location = New Point(12, 12), .Size = New Size(200, 120)}
    Friend WithEvents ButtonImport As New Button With {.Location = New Point(12, 140), .Size = New Size(200, 23), .Text = "Accept"}

    Protected Sub New(ByVal title As String, ByVal listPrefix As String)
        Me.ListPrefix = listPrefix
        Text = title
        ClientSize = New Size(224, 175)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ListBoxCameraNames.Items.AddRange(New Object() {"Close", "Medium", "Long", "Wide", "Broad1", "Broad2", "VerticalWide", "Player"})
        ListBoxCameraNames.SelectedIndex = 0
        Controls.Add(ListBoxCameraNames)
        Controls.Add(ButtonImport)
    End Sub

    Private Sub ButtonImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImport.Click
        Dim values As ListBox = CameraSettings.Controls.Find(ListPrefix & ListBoxCameraNames.Text, True)(0)
        Dim targets() As NumericUpDown = {CameraSettings.NumericUpDownHeight, CameraSettings.NumericUpDownNearSide, CameraSettings.NumericUpDownFarSide}
        ' An empty list copies nothing; Broad2 holds its height only.
        For i As Integer = 0 To Math.Min(values.Items.Count, targets.Length) - 1
            targets(i).Text = values.Items(i)
        Next
        Close()
    End Sub
End Class

Public Class pes2010_Cameras
    Inherits ImportCameras

    Public Sub New()
        MyBase.New("Import a camera of 2010", "ListBoxPES10")
    End Sub
End Class

Public Class pes2011_Cameras
    Inherits ImportCameras

    Public Sub New()
        MyBase.New("Import a camera of 2011", "ListBoxPES11")
    End Sub
End Class
End Namespace
