Public Class StartTests
    Private Class StartedApplication
        Inherits My.MyApplication

        Function CreateMainForm() As Form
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
                   Ui.PumpUntil(Function() main.Size = New Size(700, 400))
                   Assert.Equal(New Size(700, 400), main.Size)
                   Assert.Equal(Color.PaleGreen, main.panAddressBar.BackColor)
                   Assert.Equal(Color.PaleGreen, main.mnuForm1Stip.BackColor)
                   main.Close()
               End Sub)
    End Sub
End Class
