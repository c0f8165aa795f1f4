''' <summary>
''' Checks the window opacity for the three modes, where mode 0 gives 1.0 and modes 1 and 2 give 0.9
''' once the launch fade ends. It also covers the dim-on-move of the default mode, the
''' opaque-while-resizing rule, and the menu items and "set OpacityMode" command that pick a mode
''' and keep exactly one item checked.
''' </summary>
Public Class OpacityTests
    <Theory>
    <InlineData(0, 1.0)>
    <InlineData(1, 0.9)>
    <InlineData(2, 0.9)>
    Sub LaunchFadeEndsAtTheModesOpacityWithItsCheck(ByVal mode As Integer, ByVal opacity As Double)
        ' Ui.Run is used instead of WithForm because the mode must be stored before the form is
        ' created.
        Ui.Run(Sub()
                   My.Settings.OpacityMode = mode
                   Using form As New Form1
                       form.Show()
                       ' The fade is over when the launch timer has stopped itself.
                       Ui.PumpUntil(Function() Not form.tmrSmartLaunch.Enabled)
                       Assert.Equal(opacity, form.Opacity)
                       ' The three menu items are indexed by mode number.
                       Dim checks = {form.FullOpacityToolStripMenuItem, form.HalfOpacityToolStripMenuItem, form.DynamicOpacityToolStripMenuItem}
                       Assert.True(checks(mode).Checked)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub MovingInDynamicModeDimsThenRestores()
        Ui.WithForm(Sub(form)
                        ' Under reset settings, moving the form drops its opacity to 0.5 at once,
                        ' and it climbs back to 0.9 over time.
                        form.Location = New Point(150, 120)
                        Assert.Equal(0.5, form.Opacity)
                        Ui.PumpUntil(Function() form.Opacity = 0.9)
                        Assert.Equal(0.9, form.Opacity)
                    End Sub)
    End Sub

    ''' <summary>
    ''' An out-of-range "set OpacityMode 9" is expected to end in mode 2 with its 0.9 opacity.
    ''' </summary>
    <Theory>
    <InlineData("set OpacityMode 0", 0, 1.0)>
    <InlineData("set OpacityMode 1", 1, 0.9)>
    <InlineData("set OpacityMode 2", 2, 0.9)>
    <InlineData("set OpacityMode 9", 2, 0.9)>
    <InlineData("", 0, 1.0)>
    <InlineData("", 1, 0.9)>
    <InlineData("", 2, 0.9)>
    Sub ModeCommandOrMenuSetsOpacityOneCheckAndSetting(ByVal command As String, ByVal mode As Integer, ByVal opacity As Double)
        Ui.WithForm(Sub(form)
                        Dim items = {form.FullOpacityToolStripMenuItem, form.HalfOpacityToolStripMenuItem, form.DynamicOpacityToolStripMenuItem}
                        ' Starting from 0.7, a value no mode produces, proves that the command or
                        ' click set the opacity.
                        form.Opacity = 0.7
                        If command = "" Then items(mode).PerformClick() Else Ui.Enter(form, command)
                        Assert.Equal(opacity, form.Opacity)
                        Assert.Equal(mode, My.Settings.OpacityMode)
                        Ui.OnlyChecked(items, mode)
                    End Sub)
    End Sub

    <Fact>
    Sub ResizingIsOpaqueInANonzeroMode()
        Ui.WithForm(Sub(form)
                        ' The form is fully opaque while resizing, and the mode's opacity returns
                        ' when resizing ends.
                        Ui.Raise(form, "OnResizeBegin", EventArgs.Empty)
                        Assert.Equal(1.0, form.Opacity)
                        Ui.Raise(form, "OnResizeEnd", EventArgs.Empty)
                        Assert.Equal(0.9, form.Opacity)
                    End Sub)
    End Sub
End Class
