Imports Camera_Setup

Public Class StartTests
    <Fact>
    Public Sub Starts_locked_and_the_DVD_box_asks_for_the_version()
        ' Ui.Run shows the main form on its own STA thread and answers modal windows from a timer,
        ' then rethrows any failure once the thread ends.
        Ui.Run(Sub(u)
                   Dim m = u.Main
                   Assert.Equal("Normal Close", m.ComboBoxCameraType.Text)
                   ' Or evaluates every operand without short-circuiting, so the assertion fails
                   ' if any one of these controls is enabled.
                   Assert.False(m.ComboBoxCameraType.Enabled Or m.NumericUpDownHeight.Enabled Or m.NumericUpDownNearSide.Enabled Or m.NumericUpDownFarSide.Enabled Or m.ButtonAccept.Enabled)
                   Assert.False(m.RadioButtonINI.Enabled Or m.RadioButtonManuell.Enabled Or m.GroupBoxPenalty.Enabled)
                   Assert.False(m.OpenEXEToolStripMenuItemDVD.Available Or m.SaveEXEToolStripMenuItemDVD.Available Or m.OpenEXEToolStripMenuItemcracked.Available Or m.SaveEXEToolStripMenuItemcracked.Available)
                   ' This is queued before the DVD box is ticked, so the timer can answer the
                   ' dialog that ticking opens by checking CheckBoxEXE11.
                   u.Expect(Ui.Tick("CheckBoxEXE11"))
                   m.CheckBoxEXEDVD.Checked = True
                   Assert.True(m.CheckBoxEXE11Load.Checked)
                   Assert.False(m.CheckBoxEXE10Load.Checked)
                   Assert.True(m.RadioButtonINI.Enabled And m.RadioButtonManuell.Enabled And m.OpenEXEToolStripMenuItemDVD.Available)
                   Assert.False(m.CheckBoxEXECrack.Enabled)
                   ' Messages stays empty only if no message box and no unanswered window
                   ' appeared.
                   Assert.Empty(u.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub About_opens_and_closes()
        Ui.Run(Sub(u)
                   Dim shown As String = Nothing
                   ' The answer records which form opened, then clicks its close button so the
                   ' modal call in PerformClick returns.
                   u.Expect(Sub(f)
                                shown = f.GetType().Name
                                CType(f, about).ButtonClose.PerformClick()
                            End Sub)
                   u.Main.AboutToolStripMenuItem.PerformClick()
                   Assert.Equal("about", shown)
               End Sub)
    End Sub
End Class
