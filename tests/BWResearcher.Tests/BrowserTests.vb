''' <summary>
''' Drives Form1 the way a user does: it types into the address box, presses Enter, and clicks
''' toolbar pictures and menu items, then checks where the browser ended up. Each test gets a
''' freshly shown form on the single UI thread, with settings reset by Ui.Run. Navigation completes
''' through the message loop, so the tests pump with Ui.PumpUntil before they assert on the address
''' box or the browser's Url.
''' </summary>
Public Class BrowserTests
    <Fact>
    Sub AddressWithEnterLoadsAndBackReturns()
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, "example.com")
                        ' Ui.Enter has already waited for the "ОК!" status, so the box shows the
                        ' normalised address, with the scheme added and a trailing slash.
                        Assert.Equal("http://example.com/", form.txbUrl.Text)
                        Assert.Equal("ОК!", form.lblDocStatus.Text)
                        Ui.Enter(form, "example.org")
                        ' Going back also completes later, so the test pumps until the box shows
                        ' the first page again.
                        Ui.Raise(form.pbxPrev, "OnClick", EventArgs.Empty)
                        Ui.PumpUntil(Function() form.txbUrl.Text = "http://example.com/")
                        Assert.Equal("http://example.com/", form.txbUrl.Text)
                        ' The status label should hide itself some time after a load. PumpUntil
                        ' returns the condition's final value, so a label still visible after five
                        ' seconds fails here.
                        Assert.True(Ui.PumpUntil(Function() Not form.lblDocStatus.Visible))
                    End Sub)
    End Sub

    <Fact>
    Sub EmptyAddressGoesToTheFallbackPage()
        Ui.WithForm(Sub(form)
                        ' An empty entry does not keep the current page; it navigates to a fixed
                        ' fallback address.
                        Ui.Enter(form, "")
                        Assert.Equal("http://ya.ru/", form.txbUrl.Text)
                    End Sub)
    End Sub

    ''' <summary>
    ''' A short prefix and a space choose a search site, and the rest becomes the query. For
    ''' example, "g cats" puts "cats" after "q=". The Cyrillic query appears unescaped in the box
    ''' text.
    ''' </summary>
    <Theory>
    <InlineData("g cats", "http://www.google.com/search?q=cats")>
    <InlineData("y cats", "http://yandex.ru/yandsearch?clid=YOUR_CLID&text=cats")>
    <InlineData("w cats", "http://en.wikipedia.org/wiki/Special:Search?search=cats")>
    <InlineData("rw кошки", "http://ru.wikipedia.org/wiki/Special:Search?search=кошки")>
    Sub SearchPrefixGoesToItsSearchPage(ByVal typed As String, ByVal address As String)
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, typed)
                        Assert.Equal(address, form.txbUrl.Text)
                    End Sub)
    End Sub

    <Fact>
    Sub GoogleBoxSearchesAndKeepsItsHint()
        Ui.WithForm(Sub(form)
                        Dim box = form.GoogleSearchToolStripTextBox
                        ' Focusing the box clears its hint text, so the user types into an empty
                        ' box.
                        Ui.Raise(box, "OnGotFocus", EventArgs.Empty)
                        Assert.Equal("", box.Text)
                        box.Text = "cats"
                        ' Enter is raised directly in the search box rather than through Ui.Enter,
                        ' so the test pumps on the address box itself.
                        Ui.Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                        ' The search box's Enter leads to the same search address that the "g"
                        ' prefix produces in the address box.
                        Ui.PumpUntil(Function() form.txbUrl.Text = "http://www.google.com/search?q=cats")
                        Assert.Equal("http://www.google.com/search?q=cats", form.txbUrl.Text)
                        box.Text = ""
                        ' Losing focus with empty text restores the silver "Google" hint.
                        Ui.Raise(box, "OnLostFocus", EventArgs.Empty)
                        Assert.Equal("Google", box.Text)
                        Assert.Equal(Color.Silver, box.ForeColor)
                    End Sub)
    End Sub

    <Fact>
    Sub LinuxAndBookmarksGoToTheirAddresses()
        Ui.WithForm(Sub(form)
                        ' A plain keyword maps to a fixed address, in the same way the search
                        ' prefixes do.
                        Ui.Enter(form, "linux")
                        Assert.Equal("http://www.orsha.linux.by/", form.txbUrl.Text)
                        Dim bookmarks = {form.AliveFantasyToolStripMenuItem, form.DigitalFantasyToolStripMenuItem, form.BwRStartToolStripMenuItem, form.BwRHomeToolStripMenuItem}
                        Dim addresses = {"http://www.author-site.example/", "http://www.blog.author-site.example/", "http://www.google.com/", "http://www.author-site.example/bwresearcher/"}
                        ' Bookmarks and addresses are paired by index, and each click's navigation
                        ' is awaited before it is checked.
                        For i = 0 To 3
                            bookmarks(i).PerformClick()
                            Ui.PumpUntil(Function() form.txbUrl.Text = addresses(i))
                            Assert.Equal(addresses(i), form.txbUrl.Text)
                        Next
                    End Sub)
    End Sub

    <Fact>
    Sub GoHomeAndHomeMenuGoToTheStartPage()
        Ui.WithForm(Sub(form)
                        ' The setting is changed before the command, so "go home" must read the
                        ' current setting. The check uses the browser's Url, not the box.
                        My.Settings.URLStartPage = New Uri("http://example.net/")
                        Ui.Enter(form, "go home")
                        Assert.Equal("http://example.net/", form.wbrWebBrowser.Url.ToString)
                        Ui.Enter(form, "example.com")
                        ' The home menu item must also return to the start page after the browser
                        ' has left it.
                        form.GoToTheHomePageToolStripMenuItem.PerformClick()
                        Ui.PumpUntil(Function() form.wbrWebBrowser.Url.ToString = "http://example.net/")
                        Assert.Equal("http://example.net/", form.wbrWebBrowser.Url.ToString)
                    End Sub)
    End Sub

    <Fact>
    Sub HistoryMovesThroughToolbarAndMenu()
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, "example.com")
                        Ui.Enter(form, "example.org")
                        ' After two loads the history is first page, then second page. The moves
                        ' alternate back and forward, so even indexes land on the first page and
                        ' odd ones on the second, using both the menu and the toolbar paths.
                        Dim moves As Action() = {Sub() form.BackToPreviousPageToolStripMenuItem.PerformClick(), Sub() Ui.Raise(form.pbxNext, "OnClick", EventArgs.Empty),
                                                 Sub() Ui.Raise(form.pbxPrev, "OnClick", EventArgs.Empty), Sub() form.NextPageToolStripMenuItem.PerformClick()}
                        For i = 0 To 3
                            moves(i).Invoke()
                            ' Url is read straight after each move with no pumping, so every
                            ' history move must update it before returning.
                            Assert.Equal(If(i Mod 2 = 0, "http://example.com/", "http://example.org/"), form.wbrWebBrowser.Url.ToString)
                        Next
                        ' A navigation is started and stopped at once, first from the toolbar and
                        ' then from the menu, and in both cases the previous page should still be
                        ' shown.
                        For Each [stop] As Action In {Sub() Ui.Raise(form.pbxStop, "OnClick", EventArgs.Empty), Sub() form.StopTransferToolStripMenuItem.PerformClick()}
                            form.txbUrl.Text = "example.net"
                            ' Enter is raised directly instead of through Ui.Enter, because
                            ' Ui.Enter would wait for a load that the stop cancels.
                            Ui.Raise(form.txbUrl, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                            [stop].Invoke()
                            Application.DoEvents()
                            Assert.Equal("http://example.org/", form.wbrWebBrowser.Url.ToString)
                        Next
                    End Sub)
    End Sub

    <Fact>
    Sub OpenFileShowsTheChosenFile()
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "<p>own page</p>")
        Ui.WithForm(Sub(form)
                        form.dlgOpen.FileName = path
                        ' The dialog is never shown. Setting FileName and raising FileOk stands in
                        ' for the user picking the file.
                        Ui.Raise(form.dlgOpen, "OnFileOk", New ComponentModel.CancelEventArgs())
                        ' A local file appears in the box in its file URI form.
                        Ui.PumpUntil(Function() form.txbUrl.Text = New Uri(path).ToString)
                        Assert.Equal(New Uri(path).ToString, form.txbUrl.Text)
                        Assert.Equal("<p>own page</p>", form.wbrWebBrowser.DocumentText)
                    End Sub)
    End Sub

    <Fact>
    Sub ClosingSavesSizePlaceAndShownAddress()
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, "example.com")
                        ' Size is set here because closing is expected to save the size along with
                        ' the position and the last shown address.
                        form.Size = New Size(800, 500)
                        Dim place = form.Location
                        form.Close()
                        Assert.Equal(New Size(800, 500), My.Settings.AppSize)
                        ' The position is kept in a Size setting, so X is stored as Width and Y as
                        ' Height.
                        Assert.Equal(New Size(place.X, place.Y), My.Settings.AppLocation)
                        Assert.Equal(New Uri("http://example.com/"), My.Settings.URLLastVisited)
                    End Sub)
    End Sub
End Class
