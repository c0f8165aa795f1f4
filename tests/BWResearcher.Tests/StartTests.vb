''' <summary>
''' Checks start-up. The application framework builds the main form, which takes its saved size,
''' theme colour, position and launch page. Each test stores settings through Ui.Run before the form
''' exists, because the form reads them as it starts.
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' The subclass exposes the protected OnCreateMainForm, so the main form can be built without
    ''' running the application.
    ''' </summary>
    Private Class StartedApplication
        Inherits My.MyApplication

        Function CreateMainForm() As Form
            ' OnCreateMainForm assigns MainForm, which the next line returns.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Sub StartShowsForm1WithSavedSizeAndTheme()
        Ui.Run(Sub()
                   My.Settings.AppSize = New Size(700, 400)
                   My.Settings.ThemeColor = Color.PaleGreen
                   Dim form = New StartedApplication().CreateMainForm()
                   Dim main = Assert.IsType(Of Form1)(form)
                   main.Show()
                   ' The saved size may only take effect after Show, so the test pumps until it
                   ' does.
                   Ui.PumpUntil(Function() main.Size = New Size(700, 400))
                   Assert.Equal(New Size(700, 400), main.Size)
                   Assert.Equal(Color.PaleGreen, main.panAddressBar.BackColor)
                   Assert.Equal(Color.PaleGreen, main.mnuForm1Stip.BackColor)
                   main.Close()
               End Sub)
    End Sub

    ' Mono centres a CenterScreen form after its Load, so the place is read when Load has run.
    <Theory>
    <InlineData(300, 200, 300, 200)>
    <InlineData(0, 200, 100, 100)>
    <InlineData(300, 0, 100, 100)>
    Sub SavedLocationIsUsedOnlyWhenBothPartsArePositive(ByVal x As Integer, ByVal y As Integer, ByVal expectedX As Integer, ByVal expectedY As Integer)
        ' The saved position is used only when X and Y are both above zero. Otherwise the form
        ' sits at (100, 100); for example, (0, 200) gives (100, 100).
        Ui.Run(Sub()
                   My.Settings.AppLocation = New Size(x, y)
                   Using form As New Form1
                       Dim placed As Point
                       AddHandler form.Load, Sub() placed = form.Location
                       form.Show()
                       Assert.Equal(New Point(expectedX, expectedY), placed)
                   End Using
               End Sub)
    End Sub

    <Theory>
    <InlineData(0, "http://example.net/")>
    <InlineData(1, "about:blank")>
    <InlineData(2, "http://example.org/")>
    Sub LaunchPageOpensItsAddressWithItsCheck(ByVal mode As Integer, ByVal address As String)
        Ui.Run(Sub()
                   My.Settings.AppLaunchPage = mode
                   ' The start page and the last page differ, so each launch mode opens a page
                   ' that can be told apart; mode 1 opens about:blank.
                   My.Settings.URLStartPage = New Uri("http://example.net/")
                   My.Settings.URLLastVisited = New Uri("http://example.org/")
                   Using form As New Form1
                       form.Show()
                       ' The status text marks that the launch page has finished loading.
                       Ui.PumpUntil(Function() form.lblDocStatus.Text = "ОК!")
                       Assert.Equal(address, form.txbUrl.Text)
                       Dim items = {form.StartPageToolStripMenuItem, form.BlankPageToolStripMenuItem, form.LastPageToolStripMenuItem}
                       Assert.True(items(mode).Checked)
                   End Using
               End Sub)
    End Sub
End Class
