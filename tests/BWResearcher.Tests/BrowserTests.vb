Public Class BrowserTests
    <Fact>
    Sub AddressWithEnterLoadsAndBackReturns()
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, "example.com")
                        Assert.Equal("http://example.com/", form.txbUrl.Text)
                        Assert.Equal("ОК!", form.lblDocStatus.Text)
                        Ui.Enter(form, "example.org")
                        Ui.Raise(form.pbxPrev, "OnClick", EventArgs.Empty)
                        Ui.PumpUntil(Function() form.txbUrl.Text = "http://example.com/")
                        Assert.Equal("http://example.com/", form.txbUrl.Text)
                    End Sub)
    End Sub

    <Fact>
    Sub ClosingSavesTheShownAddressAsLastVisited()
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, "example.com")
                        form.Close()
                        Assert.Equal(New Uri("http://example.com/"), My.Settings.URLLastVisited)
                    End Sub)
    End Sub
End Class
