''' <summary>
''' Covers the "set" commands typed into the address box and the settings menus. Each check reads
''' both My.Settings and the visible effect, and for menus confirms that exactly one item is
''' checked. Ui.Run resets settings before every test, so the values read here start from the
''' defaults.
''' </summary>
Public Class SettingsTests
    <Fact>
    Sub SetStartPageSavesAddressOrCurrentAndKeepsItOnBadAddress()
        Ui.WithForm(Sub(form)
                        ' A bare host gets a scheme and a trailing slash before it is stored as a
                        ' Uri.
                        Ui.Enter(form, "set StartPage example.net")
                        Assert.Equal(New Uri("http://example.net/"), My.Settings.URLStartPage)
                        ' An address that cannot be parsed leaves the previous start page in
                        ' place.
                        Ui.Enter(form, "set StartPage http://")
                        Assert.Equal(New Uri("http://example.net/"), My.Settings.URLStartPage)
                        Ui.Enter(form, "example.com")
                        ' "current" stores the page on screen rather than a typed address.
                        Ui.Enter(form, "set StartPage current")
                        Assert.Equal(New Uri("http://example.com/"), My.Settings.URLStartPage)
                    End Sub)
    End Sub

    <Fact>
    Sub ThemeColourPresetsCustomBoxAndCommandColourTheBars()
        Ui.WithForm(Sub(form)
                        ' Presets and colours are paired by index. The default blue is given as
                        ' hex, and the Pink and Silver items map to LightPink and LightGray.
                        Dim presets = {form.AzureToolStripMenuItem, form.AquaToolStripMenuItem, form.DefaultBlueToolStripMenuItem, form.PaleGreenToolStripMenuItem,
                                       form.BeigeToolStripMenuItem, form.PinkToolStripMenuItem, form.LightYellowToolStripMenuItem, form.SilverToolStripMenuItem}
                        Dim colours = {Color.Azure, Color.Aqua, ColorTranslator.FromHtml("#AFAFFF"), Color.PaleGreen, Color.Beige, Color.LightPink, Color.LightYellow, Color.LightGray}
                        ' Colours are compared through ToArgb, because Color equality also
                        ' compares names, so Red and its hex form would not match.
                        Dim themed = Sub(colour As Color)
                                         Assert.Equal(colour.ToArgb, My.Settings.ThemeColor.ToArgb)
                                         Assert.Equal(colour.ToArgb, form.panAddressBar.BackColor.ToArgb)
                                         Assert.Equal(colour.ToArgb, form.mnuForm1Stip.BackColor.ToArgb)
                                     End Sub
                        For i = 0 To 7
                            presets(i).PerformClick()
                            themed(colours(i))
                            Ui.OnlyChecked(presets, i)
                        Next
                        Dim box = form.UserColorToolStripTextBox
                        Ui.Raise(box, "OnGotFocus", EventArgs.Empty)
                        Assert.Equal("", box.Text)
                        ' A colour name and a hex code are both accepted, read as
                        ' ColorTranslator.FromHtml reads them.
                        For Each typed In {"Red", "#102030"}
                            box.Text = typed
                            Ui.Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                            themed(ColorTranslator.FromHtml(typed))
                        Next
                        ' A custom colour clears every preset check.
                        Assert.DoesNotContain(presets, Function(item) item.Checked)
                        box.Text = ""
                        Ui.Raise(box, "OnLostFocus", EventArgs.Empty)
                        ' Emptying the box and leaving it restores the hint text.
                        Assert.Equal("Введите цвет...", box.Text)
                        For Each typed In {"Teal", "#203040"}
                            Ui.Enter(form, "set ThemeColor " + typed)
                            themed(ColorTranslator.FromHtml(typed))
                        Next
                        ' A bad hex code, whether from the command or the box, leaves the last
                        ' theme unchanged.
                        Ui.Enter(form, "set ThemeColor #2030zz")
                        themed(ColorTranslator.FromHtml("#203040"))
                        box.Text = "#zz"
                        Ui.Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                        themed(ColorTranslator.FromHtml("#203040"))
                    End Sub)
    End Sub

    <Fact>
    Sub SavedSettingsReadBackWithTheDefaultsTheyKept()
        Ui.WithForm(Sub(form)
                        Ui.Enter(form, "set OpacityMode 1")
                        ' Reload drops the in-memory values, so the command must have saved them.
                        ' The untouched defaults must also read back as written values, which the
                        ' saving handler in Settings.vb ensures.
                        My.Settings.Reload()
                        Assert.Equal(New Uri("http://www.google.com/"), My.Settings.URLStartPage)
                        Assert.Equal(ColorTranslator.FromHtml("#AFAFFF").ToArgb, My.Settings.ThemeColor.ToArgb)
                        Assert.Equal(1, My.Settings.OpacityMode)
                    End Sub)
    End Sub

    ''' <summary>
    ''' Values above one, such as "2", end at 1.0, and so does text that is not a number.
    ''' </summary>
    <Theory>
    <InlineData("0.5", 0.5)>
    <InlineData("2", 1.0)>
    <InlineData("x", 1.0)>
    Sub SetOpacityKeepsItBetweenATenthAndOne(ByVal typed As String, ByVal opacity As Double)
        Ui.WithForm(Sub(form)
                        ' 0.7 is a baseline that none of the expected results equal.
                        form.Opacity = 0.7
                        Ui.Enter(form, "set Opacity " + typed)
                        Assert.Equal(opacity, form.Opacity)
                        Assert.Equal(opacity, My.Settings.AppOpacity)
                    End Sub)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    Sub StartupPageMenuAndCommandSaveTheModeWithItsCheck(ByVal mode As Integer)
        Ui.WithForm(Sub(form)
                        ' The items are indexed by launch mode: 0 is the start page, 1 a blank
                        ' page and 2 the last page.
                        Dim items = {form.StartPageToolStripMenuItem, form.BlankPageToolStripMenuItem, form.LastPageToolStripMenuItem}
                        Dim saved = Sub(expected As Integer)
                                        Assert.Equal(expected, My.Settings.AppLaunchPage)
                                        Ui.OnlyChecked(items, expected)
                                    End Sub
                        items(mode).PerformClick()
                        saved(mode)
                        ' The next mode wraps round, so mode 2 gives 0 and the command always
                        ' changes the value.
                        Dim other = (mode + 1) Mod 3
                        Ui.Enter(form, "set StartupMode " & other)
                        saved(other)
                        ' An out-of-range mode is ignored, so the previous mode stays saved and
                        ' checked.
                        Ui.Enter(form, "set StartupMode 7")
                        saved(other)
                    End Sub)
    End Sub

    <Fact>
    Sub SystemInfoReportStaysInTheBrowser()
        Ui.WithForm(Sub(form)
                        ' Enter is raised directly and followed by one DoEvents instead of
                        ' Ui.Enter's wait for the status text.
                        form.txbUrl.Text = "show SysInfo"
                        Ui.Raise(form.txbUrl, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                        Application.DoEvents()
                        Dim report = form.wbrWebBrowser.DocumentText
                        ' The report lists the reset defaults: start page, launch mode, theme
                        ' colour in hex, opacity 1 and dynamic mode.
                        Assert.Contains("Домашняя страница: </b>http://www.google.com/", report)
                        Assert.Contains("Открывать при запуске: </b>Домашняя страница", report)
                        Assert.Contains("Цветовая тема: </b>#AFAFFF", report)
                        Assert.Contains("Прозрачность окна: </b>1", report)
                        Assert.Contains("Режим прозрачности окна: </b>Динамический", report)
                        Ui.Enter(form, "example.com")
                        ' The menu item produces the same report after another page has loaded.
                        form.SystemInfoToolStripMenuItem.PerformClick()
                        Assert.Contains("Betweenweb Researcher System Info", form.wbrWebBrowser.DocumentText)
                    End Sub)
    End Sub

    <Fact>
    Sub AboutMenuShowsAboutBox()
        Ui.WithForm(Sub(form)
                        form.mnuForm1About.PerformClick()
                        ' Single fails if no About box is open, or more than one. Closing it keeps
                        ' it out of later tests.
                        Dim about = Application.OpenForms.OfType(Of AboutBox1).Single()
                        Assert.True(about.Visible)
                        about.Close()
                    End Sub)
    End Sub

    <Fact>
    Sub ResizingSetsTheAddressBoxWidth()
        Ui.WithForm(Sub(form)
                        ' A form 800 wide gives an address box 470 wide, which is 330 narrower.
                        form.Width = 800
                        Assert.Equal(470, form.txbUrl.Width)
                    End Sub)
    End Sub
End Class
