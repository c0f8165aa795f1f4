Public Class OpacityTests
    <Theory>
    <InlineData(0, 1.0)>
    <InlineData(1, 0.9)>
    <InlineData(2, 0.9)>
    Sub LaunchFadeEndsAtTheModesOpacityWithItsCheck(ByVal mode As Integer, ByVal opacity As Double)
        Ui.Run(Sub()
                   My.Settings.OpacityMode = mode
                   Using form As New Form1
                       form.Show()
                       Ui.PumpUntil(Function() Not form.tmrSmartLaunch.Enabled)
                       Assert.Equal(opacity, form.Opacity)
                       Dim checks = {form.FullOpacityToolStripMenuItem, form.HalfOpacityToolStripMenuItem, form.DynamicOpacityToolStripMenuItem}
                       Assert.True(checks(mode).Checked)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub MovingInDynamicModeDimsThenRestores()
        Ui.WithForm(Sub(form)
                        form.Location = New Point(150, 120)
                        Assert.Equal(0.5, form.Opacity)
                        Ui.PumpUntil(Function() form.Opacity = 0.9)
                        Assert.Equal(0.9, form.Opacity)
                    End Sub)
    End Sub

    <Fact>
    Sub SetOpacityModeTwoChecksDynamicOnly()
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, "set OpacityMode 2")
                        Assert.True(form.DynamicOpacityToolStripMenuItem.Checked)
                        Assert.False(form.HalfOpacityToolStripMenuItem.Checked)
                        Assert.Equal(2, My.Settings.OpacityMode)
                    End Sub)
    End Sub
End Class
