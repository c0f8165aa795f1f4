''' <summary>
''' Hosts a WebBrowser control behind an address bar that doubles as a command line, plus menus and
''' picture-box buttons for navigation, printing, colour themes, window opacity and the launch page.
''' Text entered in the address bar goes through txbUrl_KeyDown, which hands non-URL input to
''' cmdProcessor; its command routines rewrite txbUrl.Text, and the key handler then either
''' navigates to that text or, when the IsAppHTMLShowed flag was set by the system-info page, leaves
''' the generated HTML in place. Preferences live in My.Settings and each change is saved at once;
''' Form1_Load reads them back, and the smart-launch timer fades the window in before the saved
''' opacity mode is applied. Window opacity is written by the fade timer, the resize handlers, the
''' move handler with its restore timer and the opacity commands, so each of them overwrites what
''' the others set.
''' </summary>
Public Class Form1
    Public IsAppHTMLShowed As Boolean
    ''' <summary>
    ''' Fade-in accumulator: it starts at 0 on a fresh form, Form1_Load copies it into Opacity, and
    ''' tmrSmartLaunch_Tick raises it by 0.05 per tick until it passes 1.
    ''' </summary>
    Public sysSmartLaunch As Double
    ''' <summary>
    ''' Opacity used in dynamic mode while the window is being moved; tmrOpacityRestore brings it
    ''' back to the standing value.
    ''' </summary>
    Public ReadOnly sysOpacityOnTracking As Double = 0.5
    ''' <summary>
    ''' Resting opacity for modes 1 and 2, also restored after a resize and at the end of the launch
    ''' fade.
    ''' </summary>
    Public ReadOnly sysOpacityOnStanding As Double = 0.9
    ''' <summary>
    ''' Fallback size when the saved size has a zero or negative side.
    ''' </summary>
    Public ReadOnly sysDefAppSize As Size = New Size(1000, 550)
    ''' <summary>
    ''' Fallback position, held as a Size and assigned to Location in Form1_Load when the saved
    ''' location has a zero or negative component.
    ''' </summary>
    Public ReadOnly sysDefAppLocation As Size = New Size(100, 100)

    ''' <summary>
    ''' Persists window geometry on every close; the last-visited address is saved separately in
    ''' Form1_HandleDestroyed.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.AppSize = Me.Size
        My.Settings.AppLocation = Me.Location
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Restores saved geometry, theme colour, tooltips and launch page, then starts the fade-in
    ''' with the window at the opacity held in sysSmartLaunch.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A saved location is used only when both components are above zero, so a window saved at
        ' (0, 120) reopens at the default (100, 100) instead.
        If (My.Settings.AppLocation.IsEmpty = False And My.Settings.AppLocation.Height > 0 And My.Settings.AppLocation.Width > 0) Then
            Me.Location = My.Settings.AppLocation
        Else
            Me.Location = sysDefAppLocation
        End If
        ' Same rule for size: a saved 0 x 400 falls back to 1000 x 550.
        If (My.Settings.AppSize.IsEmpty = False And My.Settings.AppSize.Height > 0 And My.Settings.AppSize.Width > 0) Then
            Me.Size = My.Settings.AppSize
        Else
            Me.Size = sysDefAppSize
        End If
        ' The address panel and the menu strip always share the theme colour; every colour handler
        ' below repaints both.
        panAddressBar.BackColor = My.Settings.ThemeColor
        mnuForm1Stip.BackColor = My.Settings.ThemeColor
        ' Provisional address; the launch-page Select below overrides it for codes 0 to 2, so only
        ' another stored code leaves the start page in place.
        wbrWebBrowser.Url = My.Settings.URLStartPage
        ' False lets the control show script error dialogs instead of hiding them.
        wbrWebBrowser.ScriptErrorsSuppressed = False
        'Prepare the tooltips
        ttpOpen.SetToolTip(Me.pbxOpen, "Открыть файл")
        ttpSaveAs.SetToolTip(Me.pbxSaveAs, "Сохранить файл")
        ttpPrev.SetToolTip(Me.pbxPrev, "Назад")
        ttpNext.SetToolTip(Me.pbxNext, "Вперёд")
        ttpStop.SetToolTip(Me.pbxStop, "Остановить")
        'Restore the first launch page
        Select Case My.Settings.AppLaunchPage
            Case 0
                wbrWebBrowser.Url = My.Settings.URLStartPage
                Me.StartPageToolStripMenuItem.Checked = True
            Case 1
                wbrWebBrowser.Url = New Uri("about:blank")
                Me.BlankPageToolStripMenuItem.Checked = True
            Case 2
                wbrWebBrowser.Url = My.Settings.URLLastVisited
                Me.LastPageToolStripMenuItem.Checked = True
        End Select
        ' The window starts at the accumulator value, 0 on first load, and tmrSmartLaunch_Tick
        ' raises it step by step.
        Me.Opacity = sysSmartLaunch
        Me.tmrSmartLaunch.Enabled = True
    End Sub

#Region "PictureBoxControl"
    ''' <summary>
    ''' Each picture-box button below runs its action on click and shows a single border while the
    ''' pointer hovers, removing it on leave.
    ''' </summary>
    Private Sub pbxOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxOpen.Click
        procOpenFile()
    End Sub

    ''' <summary>
    ''' FileOk fires only when the user confirms a file; the chosen path becomes a file URI and is
    ''' opened in the browser.
    ''' </summary>
    Private Sub dlgOpen_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpen.FileOk
        wbrWebBrowser.Url = New Uri(dlgOpen.FileName)
    End Sub

    Private Sub pbxOpen_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxOpen.MouseHover
        Me.pbxOpen.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub pbxOpen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxOpen.MouseLeave
        Me.pbxOpen.BorderStyle = BorderStyle.None
    End Sub

    Private Sub pbxSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxSaveAs.Click
        ' Uses the browser's own save dialog for the current document.
        Me.wbrWebBrowser.ShowSaveAsDialog()
    End Sub

    Private Sub pbxSaveAs_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxSaveAs.MouseHover
        Me.pbxSaveAs.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub pbxSaveAs_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxSaveAs.MouseLeave
        Me.pbxSaveAs.BorderStyle = BorderStyle.None
    End Sub

    Private Sub pbxPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxPrev.Click
        ' Navigation buttons hand focus back to the browser afterwards so keys go to the page.
        wbrWebBrowser.GoBack()
        procFocusReturn()
    End Sub

    Private Sub pbxPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxPrev.MouseHover
        Me.pbxPrev.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub pbxPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxPrev.MouseLeave
        Me.pbxPrev.BorderStyle = BorderStyle.None
    End Sub

    Private Sub pbxNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxNext.Click
        Me.wbrWebBrowser.GoForward()
        procFocusReturn()
    End Sub

    Private Sub pbxNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxNext.MouseHover
        Me.pbxNext.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub pbxNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxNext.MouseLeave
        Me.pbxNext.BorderStyle = BorderStyle.None
    End Sub

    Private Sub pbxStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxStop.Click
        Me.wbrWebBrowser.Stop()
        procFocusReturn()
    End Sub

    Private Sub pbxStop_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxStop.MouseHover
        Me.pbxStop.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub pbxStop_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxStop.MouseLeave
        Me.pbxStop.BorderStyle = BorderStyle.None
    End Sub
#End Region

    Private Sub txbUrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txbUrl.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Mid(txbUrl.Text, 1, 7) <> "http://" And Mid(txbUrl.Text, 1, 8) <> "https://" And Mid(txbUrl.Text, 1, 6) <> "ftp://" And Mid(txbUrl.Text, 1, 11) <> "about:blank" Then
                cmdProcessor()
                ' The test is repeated because cmdProcessor may have rewritten txbUrl.Text into a
                ' full address; IsAppHTMLShowed keeps the prefix off after the system-info page.
                If Mid(txbUrl.Text, 1, 7) <> "http://" And IsAppHTMLShowed = False And Mid(txbUrl.Text, 1, 8) <> "https://" And Mid(txbUrl.Text, 1, 6) <> "ftp://" And Mid(txbUrl.Text, 1, 11) <> "about:blank" Then
                    txbUrl.Text = "http://" + txbUrl.Text
                End If
            End If
            ' Parsing here only validates; text that cannot form a Uri is replaced by a fixed
            ' search site address so the navigation below gets a valid Uri.
            Try
                Dim MyUrl As New Uri(txbUrl.Text)
            Catch MyExeption As  _
                System.UriFormatException
                txbUrl.Text = "http://ya.ru/"
            End Try
            ' When the system-info HTML was just written into the browser, navigating would
            ' replace it, so navigation is skipped once and the flag is reset for the next Enter.
            If IsAppHTMLShowed = False Then wbrWebBrowser.Url = New Uri(txbUrl.Text)
            IsAppHTMLShowed = False
            ' The status label stays visible until DocumentCompleted starts tmrDocLoad.
            lblDocStatus.Visible = True
            lblDocStatus.Text = "Загрузка..."
            procFocusReturn()
        End If
    End Sub

    Private Sub GoogleSearchToolStripTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GoogleSearchToolStripTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The query is percent-encoded so spaces and symbols survive in the search address;
            ' for example "a&b c" is sent as "a%26b%20c".
            wbrWebBrowser.Url = New Uri("http://www.google.com/search?q=" + Uri.EscapeDataString(GoogleSearchToolStripTextBox.Text))
        End If
    End Sub
    ''' <summary>
    ''' Placeholder logic: the grey "Google" text is cleared on focus only while it is both silver
    ''' and unchanged, so a search the user typed is kept.
    ''' </summary>
    Private Sub GoogleSearchToolStripTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoogleSearchToolStripTextBox.GotFocus
        If GoogleSearchToolStripTextBox.ForeColor = Color.Silver And GoogleSearchToolStripTextBox.Text = "Google" Then
            GoogleSearchToolStripTextBox.ForeColor = Color.Black
            GoogleSearchToolStripTextBox.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' An empty box on leaving gets the grey placeholder back, which the GotFocus check then
    ''' recognises.
    ''' </summary>
    Private Sub GoogleSearchToolStripTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoogleSearchToolStripTextBox.LostFocus
        If GoogleSearchToolStripTextBox.Text = "" Then
            GoogleSearchToolStripTextBox.ForeColor = Color.Silver
            GoogleSearchToolStripTextBox.Text = "Google"
        End If
    End Sub

    ''' <summary>
    ''' Marks the page as done and starts tmrDocLoad only while the form is enabled; its single tick
    ''' hides the label.
    ''' </summary>
    Private Sub wbrWebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbrWebBrowser.DocumentCompleted
        lblDocStatus.Text = "ОК!"
        tmrDocLoad.Enabled = Me.Enabled
    End Sub

    Private Sub wbrWebBrowser_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles wbrWebBrowser.DocumentTitleChanged
        ' The window title follows the page title.
        Me.Text = wbrWebBrowser.DocumentTitle + " - Betweenweb Researcher"
    End Sub

    ''' <summary>
    ''' Keeps the address bar in step with the page after every navigation, including back, forward
    ''' and followed links; the second assignment replaces the first, so the control's own Url
    ''' string is what shows.
    ''' </summary>
    Private Sub wbrWebBrowser_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles wbrWebBrowser.Navigated
        txbUrl.Text = e.Url.OriginalString
        txbUrl.Text = wbrWebBrowser.Url.ToString
        lblDocStatus.Visible = True
        lblDocStatus.Text = "Загрузка..."
    End Sub

    ''' <summary>
    ''' Keeps the address box filling the width left by the fixed controls (330 pixels) and pins the
    ''' logo 84 pixels from the right edge of the status panel.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        txbUrl.Width = Me.Size.Width() - 330
        pbxBWRLogo.Left = panDocStatus.Size.Width - 84
    End Sub

    ''' <summary>
    ''' In any mode but full opacity the window goes opaque for the resize and returns to the
    ''' standing 0.9 in ResizeEnd.
    ''' </summary>
    Private Sub Form1_ResizeBegin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        If My.Settings.OpacityMode <> 0 Then Me.Opacity = 1
    End Sub

    Private Sub Form1_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        If My.Settings.OpacityMode <> 0 Then Me.Opacity = sysOpacityOnStanding
    End Sub

    ''' <summary>
    ''' One-shot: hides the status label and stops itself, so the next DocumentCompleted has to
    ''' enable it again.
    ''' </summary>
    Private Sub tmrDocLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDocLoad.Tick
        lblDocStatus.Visible = False
        tmrDocLoad.Enabled = False
    End Sub

    'Main commands processor
    Private Sub cmdProcessor()
        'Linux community link
        If txbUrl.Text = "linux" Or txbUrl.Text = "Linux" Then
            ' The checks in this processor are not exclusive and run in order on the current
            ' txbUrl.Text; a branch that rewrites the text into a full address, as this one does,
            ' leaves nothing for the later prefix tests to match.
            wbrWebBrowser.Url = New Uri("http://www.orsha.linux.by/")
            txbUrl.Text = "http://www.orsha.linux.by/"
        End If
        'Web search
        If Mid(txbUrl.Text, 1, 2) = "g " Or Mid(txbUrl.Text, 1, 2) = "y " Or Mid(txbUrl.Text, 1, 2) = "w " Or Mid(txbUrl.Text, 1, 3) = "rw " Then
            procWebSearch()
        End If
        'goto home
        If txbUrl.Text = "go home" Then
            ' Replaces the text with the start page address and navigates there.
            procGoHome()
        End If
        'Set new StartPage
        If Mid(txbUrl.Text, 1, 14) = "set StartPage " Then
            ' Each "set" command stores its value and then procURLRestart puts the current page
            ' address back in the box, so the caller navigates to a real address rather than to
            ' the command text.
            procSetStartPage()
            procURLRestart()
        End If
        'Set new Opacity
        If Mid(txbUrl.Text, 1, 12) = "set Opacity " Then
            procSetOpacity()
            procURLRestart()
        End If
        'Set Color Theme
        If Mid(txbUrl.Text, 1, 15) = "set ThemeColor " Then
            procSetColorTheme()
            procURLRestart()
        End If
        'Set Opacity mode
        If Mid(txbUrl.Text, 1, 16) = "set OpacityMode " Then
            procSetOpacityMode()
            procURLRestart()
        End If
        'Set Startup mode
        If Mid(txbUrl.Text, 1, 16) = "set StartupMode " Then
            procSetStartupMode()
            procURLRestart()
        End If
        'Show System Info
        If Mid(txbUrl.Text, 1, 12) = "show SysInfo" Then
            ' The returned True reaches txbUrl_KeyDown through IsAppHTMLShowed so the generated
            ' page is not navigated away.
            IsAppHTMLShowed = showSystemInfo()
        End If
        ' Focus moves to the browser before the caller navigates.
        procFocusReturn()
    End Sub

    'Process (just) rewrite end url string
    Private Sub procURLRestart()
        ' Used after settings commands so the box holds a navigable address again.
        txbUrl.Text = wbrWebBrowser.Url.ToString
    End Sub

    'Set focus to webbrowser
    Private Sub procFocusReturn()
        ' Focus is requested only when the browser does not already have it.
        If wbrWebBrowser.Focused = False Then
            wbrWebBrowser.Focus()
        End If
    End Sub

    'Process file open
    Private Sub procOpenFile()
        ' The dialog opens in My Documents each time; navigation happens in dlgOpen_FileOk.
        dlgOpen.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        dlgOpen.ShowDialog()
    End Sub

    'Process web search
    Private Sub procWebSearch()
        ' The query is everything after the prefix: Mid from 3 with length Len - 2, so "g cats"
        ' gives "cats"; for the three-character "rw " prefix the start is 4 and the length Len -
        ' 3. Each branch rewrites txbUrl.Text, and no generated address starts with another
        ' branch's prefix, so at most one search runs.
        If Mid(txbUrl.Text, 1, 2) = "g " Then
            txbUrl.Text = "http://www.google.com/search?q=" + Uri.EscapeDataString(Mid(txbUrl.Text, 3, Len(txbUrl.Text) - 2))
            wbrWebBrowser.Url = New Uri(txbUrl.Text)
        End If
        If Mid(txbUrl.Text, 1, 2) = "y " Then
            txbUrl.Text = "http://yandex.ru/yandsearch?clid=YOUR_CLID&text=" + Uri.EscapeDataString(Mid(txbUrl.Text, 3, Len(txbUrl.Text) - 2))
            wbrWebBrowser.Url = New Uri(txbUrl.Text)
        End If
        If Mid(txbUrl.Text, 1, 2) = "w " Then
            txbUrl.Text = "http://en.wikipedia.org/wiki/Special:Search?search=" + Uri.EscapeDataString(Mid(txbUrl.Text, 3, Len(txbUrl.Text) - 2))
            wbrWebBrowser.Url = New Uri(txbUrl.Text)
        End If
        If Mid(txbUrl.Text, 1, 3) = "rw " Then
            txbUrl.Text = "http://ru.wikipedia.org/wiki/Special:Search?search=" + Uri.EscapeDataString(Mid(txbUrl.Text, 4, Len(txbUrl.Text) - 3))
            wbrWebBrowser.Url = New Uri(txbUrl.Text)
        End If
    End Sub

    'Process command go home
    Private Sub procGoHome()
        ' Also used by the home menu item; the address bar and the browser are both set from the
        ' saved start page.
        txbUrl.Text = My.Settings.URLStartPage.ToString
        wbrWebBrowser.Url = My.Settings.URLStartPage
    End Sub

    'Process Set StartPage command
    Private Sub procSetStartPage()
        Dim URL As String
        ' "set StartPage " is 14 characters, so the address starts at 15; "current" selects the
        ' page now on screen.
        URL = Mid(txbUrl.Text, 15, Len(txbUrl.Text))
        If URL = "current" Then URL = wbrWebBrowser.Url.ToString
        If Mid(URL, 1, 7) <> "http://" And Mid(URL, 1, 8) <> "https://" And Mid(URL, 1, 6) <> "ftp://" And Mid(URL, 1, 11) <> "about:blank" Then URL = "http://" + URL
        ' Navigating doubles as validation: if the text cannot form a Uri the saved start page is
        ' kept, so the setting below never stores an unparsable address.
        Try
            wbrWebBrowser.Url = New Uri(URL)
        Catch MyExeption As _
                System.UriFormatException
            URL = My.Settings.URLStartPage.ToString
        End Try
        My.Settings.URLStartPage = New Uri(URL)
        My.Settings.Save()
    End Sub

    'Process Set Opacity command
    Private Sub procSetOpacity()
        Dim LoadedOpacity As Double
        ' Only three characters after "set Opacity " are read, so "0.75" becomes 0.7, and text Val
        ' cannot parse becomes 0.
        LoadedOpacity = Val(Mid(txbUrl.Text, 13, 3))
        ' Values from 0.1 to 1 are used as given; anything at or above 1, or below 0.1, gives full
        ' opacity, so "0.05" or "abc" leave the window opaque.
        Select Case LoadedOpacity
            Case Is >= 1
                Me.Opacity = 1
            Case 0.1 To 1
                Me.Opacity = LoadedOpacity
            Case Is < 0.1
                Me.Opacity = 1
        End Select
        ' The stored value is applied when the launch fade ends, before the opacity mode cases in
        ' tmrSmartLaunch_Tick override it.
        My.Settings.AppOpacity = Me.Opacity
        My.Settings.Save()
    End Sub

    'Process Set OpacityMode command
    Private Sub procSetOpacityMode()
        Dim LoadedMode As Integer
        ' Only the first character after "set OpacityMode " is read; a non-digit gives 0.
        LoadedMode = Val(Mid(txbUrl.Text, 17, 1))
        procUncheckOpacityModes()
        ' 0 is full, 1 steady 0.9, 2 and above dynamic, clamped to 2 before saving, so "set
        ' OpacityMode 7" stores 2. The marks were cleared first so one mode item ends checked.
        Select Case LoadedMode
            Case Is >= 2
                LoadedMode = 2
                Me.Opacity = sysOpacityOnStanding
                Me.DynamicOpacityToolStripMenuItem.Checked = True
            Case 0
                Me.Opacity = 1
                Me.FullOpacityToolStripMenuItem.Checked = True
            Case 1
                Me.Opacity = sysOpacityOnStanding
                Me.HalfOpacityToolStripMenuItem.Checked = True
            Case Is < 0
                LoadedMode = 0
                Me.Opacity = 1
                Me.FullOpacityToolStripMenuItem.Checked = True
        End Select
        My.Settings.OpacityMode = LoadedMode
        My.Settings.Save()
    End Sub

    'Process Set ColorTheme command
    Private Sub procSetColorTheme()
        Dim UserColor As String
        ' "set ThemeColor " is 15 characters, so the colour text starts at 16.
        UserColor = Mid(txbUrl.Text, 16, Len(txbUrl.Text) - 15)
        ' A named colour such as "Beige" is taken first; a value starting with "#" is then parsed
        ' as HTML hex and replaces it, for example "#AFAFFF".
        My.Settings.ThemeColor = Color.FromName(UserColor)
        Try
            If Mid(UserColor, 1, 1) = "#" Then My.Settings.ThemeColor = ColorTranslator.FromHtml(UserColor)
        Catch MyExeption As System.ArgumentException
            ' A mistyped hex value keeps the colour the bars already have.
            My.Settings.ThemeColor = panAddressBar.BackColor
        End Try
        ' Both bars are repainted from the saved value, and the preset check marks are left as
        ' they were.
        panAddressBar.BackColor = My.Settings.ThemeColor
        mnuForm1Stip.BackColor = My.Settings.ThemeColor
        My.Settings.Save()
    End Sub

    'Process Set StartupMode command
    Private Sub procSetStartupMode()
        Dim LoadedMode As Double
        ' One character is read; a non-digit gives 0 and selects the start page, while a digit
        ' above 2 changes nothing. The choice takes effect on the next launch, through Form1_Load.
        LoadedMode = Val(Mid(txbUrl.Text, 17, 1))
        If LoadedMode = 0 Then
            StartPageToolStripMenuItem.Checked = True
            BlankPageToolStripMenuItem.Checked = False
            LastPageToolStripMenuItem.Checked = False
            My.Settings.AppLaunchPage = 0
            My.Settings.Save()
        ElseIf LoadedMode = 1 Then
            StartPageToolStripMenuItem.Checked = False
            BlankPageToolStripMenuItem.Checked = True
            LastPageToolStripMenuItem.Checked = False
            My.Settings.AppLaunchPage = 1
            My.Settings.Save()
        ElseIf LoadedMode = 2 Then
            StartPageToolStripMenuItem.Checked = False
            BlankPageToolStripMenuItem.Checked = False
            LastPageToolStripMenuItem.Checked = True
            My.Settings.AppLaunchPage = 2
            My.Settings.Save()
        End If
    End Sub

    'Process the 'show System Info' command
    Private Function showSystemInfo() As Boolean
        ' Launch and opacity codes are turned into labels; a code outside 0 to 2 keeps the default
        ' label.
        Dim AppLoadPage As String = "Неизвестно"
        Select Case My.Settings.AppLaunchPage
            Case 0
                AppLoadPage = "Домашняя страница"
            Case 1
                AppLoadPage = "Пустая страница"
            Case 2
                AppLoadPage = "Последняя посещённая страница"
        End Select
        'Gather opacity stats
        Dim OpacityMode As String = "Неизвестно"
        Select Case My.Settings.OpacityMode
            Case 0
                OpacityMode = "Прозрачность отключена"
            Case 1
                OpacityMode = "Постоянный"
            Case 2
                OpacityMode = "Динамический"
        End Select
        Dim ReportTimeStamp As String = "Неизвестно"
        ReportTimeStamp = My.Computer.Clock.LocalTime.ToString
        ' The address bar is set back to the current page first, so the command text is gone and
        ' the key handler's later Uri check passes.
        txbUrl.Text = wbrWebBrowser.Url.ToString
        Me.Text = "Betweenweb Researcher System Info"
        ' The report is built from three HTML fragments, a header with versions, the settings rows
        ' and a footer with the timestamp, joined and written into the browser through
        ' DocumentText.
        Dim MyHeader As String = "<body bgcolor=" + Chr(34) + "#D0D0FF" + Chr(34) + " " + "style=" + Chr(34) + "font-family: Verdana, Tahoma, Arial; font-size: 9 pt" + Chr(34) + ">" _
                                 + "<h1>Betweenweb Researcher System Info</h1>" _
                                 + "<div><b>Версия приложения:</b> " + My.Application.Info.Version.ToString + "</div>" _
                                 + "<div><b>Версия Explorer: </b>" + wbrWebBrowser.Version.ToString + "</div>" _
                                 + "<div><b>Версия ОС: </b>" + My.Computer.Info.OSPlatform.ToString + "&nbsp;" + My.Computer.Info.OSVersion.ToString + "</div>" _
                                 + "<hr />"
        Dim RowApp As String = "<div><b>Домашняя страница: </b>" + My.Settings.URLStartPage.ToString + "</div>" _
                               + "<div><b>Последняя страница: </b>" + My.Settings.URLLastVisited.ToString + "</div>" _
                               + "<div><b>Открывать при запуске: </b>" + AppLoadPage + "</div>" _
                               + "<hr/>" _
                               + "<div><b>Цветовая тема: </b>" + ColorTranslator.ToHtml(My.Settings.ThemeColor) + "</div>" _
                               + "<div><b>Прозрачность окна: </b>" + My.Settings.AppOpacity.ToString + "</div>" _
                               + "<div><b>Режим прозрачности окна: </b>" + OpacityMode + "</div>"
        Dim MyBottom = "<hr/><small><i>" + "Время создания отчёта: " + ReportTimeStamp + "</i>" _
                       + "<br />" + "<b>" + "Betweenweb Researcher распространяется на условиях лицензии GNU GPL v3 или более новой." + "</b></small>" _
                       + "</body>"
        Dim SysInfo As String = MyHeader + RowApp + MyBottom
        wbrWebBrowser.DocumentText = SysInfo
        ' Always True; cmdProcessor stores it in IsAppHTMLShowed, while the menu handler ignores
        ' it.
        Return True

    End Function
#Region "Menu System"
    'itmForm1OpenFile Process file open
    Private Sub itmForm1OpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmForm1OpenFile.Click
        ' Menu equivalent of the open picture box.
        procOpenFile()
    End Sub
    'itmForm1SaveAs Process file saveAs
    Private Sub itmForm1SaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmForm1SaveAs.Click
        wbrWebBrowser.ShowSaveAsDialog()
    End Sub
    'itmForm1PageSetup_Click Process page print setup
    Private Sub itmForm1PageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmForm1PageSetup.Click
        wbrWebBrowser.ShowPageSetupDialog()
    End Sub
    'itmForm1Print_Click Process document print
    Private Sub itmForm1Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmForm1Print.Click
        wbrWebBrowser.ShowPrintDialog()
    End Sub
    'itmForm1PagePreview_Click Process print preview
    Private Sub itmForm1PagePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmForm1PagePreview.Click
        wbrWebBrowser.ShowPrintPreviewDialog()
    End Sub
    'itmForm1PageProperties_Click Process Show page properties
    Private Sub itmForm1PageProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmForm1PageProperties.Click
        wbrWebBrowser.ShowPropertiesDialog()
    End Sub
    'itmForm1Exit_Click File exit option processor
    Private Sub itmForm1Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmForm1Exit.Click
        ' Closing raises FormClosing and later HandleDestroyed, which save the geometry and the
        ' last address.
        Me.Close()
    End Sub

    'BackToPreviousPageToolStripMenuItem_Click back to previous page processor
    Private Sub BackToPreviousPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackToPreviousPageToolStripMenuItem.Click
        ' Menu navigation mirrors the picture-box buttons, including handing focus back to the
        ' browser.
        wbrWebBrowser.GoBack()
        procFocusReturn()
    End Sub

    'NextPageToolStripMenuItem_Click next page processor
    Private Sub NextPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextPageToolStripMenuItem.Click
        wbrWebBrowser.GoForward()
        procFocusReturn()
    End Sub

    'StopTransferToolStripMenuItem_Click stop transfer processor
    Private Sub StopTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopTransferToolStripMenuItem.Click
        wbrWebBrowser.Stop()
        procFocusReturn()
    End Sub

    'GoToTheHomePageToolStripMenuItem_Click go to home page option processor
    Private Sub GoToTheHomePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToTheHomePageToolStripMenuItem.Click
        procGoHome()
        procFocusReturn()
    End Sub

    'AliveFantasyToolStripMenuItem_Click launches the author's website
    Private Sub AliveFantasyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AliveFantasyToolStripMenuItem.Click
        ' Fixed links navigate directly without touching the address bar; the Navigated handler
        ' updates it afterwards.
        wbrWebBrowser.Url = New Uri("http://www.author-site.example/")
    End Sub

    'DigitalFantasyToolStripMenuItem_Click launches the author's blog
    Private Sub DigitalFantasyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DigitalFantasyToolStripMenuItem.Click
        wbrWebBrowser.Url = New Uri("http://www.blog.author-site.example/")
    End Sub

    'BwRStartToolStripMenuItem_Click launches the google's index page
    Private Sub BwRStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BwRStartToolStripMenuItem.Click
        wbrWebBrowser.Url = New Uri("http://www.google.com/")
    End Sub

    'BwRHomeToolStripMenuItem_Click launches the page of BwR developer support
    Private Sub BwRHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BwRHomeToolStripMenuItem.Click
        wbrWebBrowser.Url = New Uri("http://www.author-site.example/bwresearcher/")
    End Sub

    'AzureToolStripMenuItem_Click handles Azure color switch
    Private Sub AzureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AzureToolStripMenuItem.Click
        ' Every preset colour handler follows the same order: repaint both bars, save, return
        ' focus, clear all preset marks, then check its own item, so exactly one preset ends
        ' checked.
        panAddressBar.BackColor = Color.Azure
        mnuForm1Stip.BackColor = Color.Azure
        My.Settings.ThemeColor = Color.Azure
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        AzureToolStripMenuItem.Checked = True
    End Sub

    'AquaToolStripMenuItem_Click handles Aqua color switch
    Private Sub AquaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AquaToolStripMenuItem.Click
        panAddressBar.BackColor = Color.Aqua
        mnuForm1Stip.BackColor = Color.Aqua
        My.Settings.ThemeColor = Color.Aqua
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        AquaToolStripMenuItem.Checked = True
    End Sub

    'DefaultBlueToolStripMenuItem_Click handles DefaultBlue color switch
    Private Sub DefaultBlueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultBlueToolStripMenuItem.Click
        ' The default blue is given as hex and parsed three times; all three calls yield the same
        ' colour.
        panAddressBar.BackColor = ColorTranslator.FromHtml("#AFAFFF")
        mnuForm1Stip.BackColor = ColorTranslator.FromHtml("#AFAFFF")
        My.Settings.ThemeColor = ColorTranslator.FromHtml("#AFAFFF")
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        DefaultBlueToolStripMenuItem.Checked = True
    End Sub

    'PaleGreenToolStripMenuItem_Click handles PaleGreen color switch
    Private Sub PaleGreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaleGreenToolStripMenuItem.Click
        panAddressBar.BackColor = Color.PaleGreen
        mnuForm1Stip.BackColor = Color.PaleGreen
        My.Settings.ThemeColor = Color.PaleGreen
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        PaleGreenToolStripMenuItem.Checked = True
    End Sub
    'BeigeToolStripMenuItem_Click handles Beige color switch
    Private Sub BeigeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeigeToolStripMenuItem.Click
        panAddressBar.BackColor = Color.Beige
        mnuForm1Stip.BackColor = Color.Beige
        My.Settings.ThemeColor = Color.Beige
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        BeigeToolStripMenuItem.Checked = True
    End Sub

    'PinkToolStripMenuItem_Click handles Pink color switch
    Private Sub PinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PinkToolStripMenuItem.Click
        panAddressBar.BackColor = Color.LightPink
        mnuForm1Stip.BackColor = Color.LightPink
        My.Settings.ThemeColor = Color.LightPink
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        PinkToolStripMenuItem.Checked = True
    End Sub

    'LightYellowToolStripMenuItem_Click handles LightYellow color switch
    Private Sub LightYellowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LightYellowToolStripMenuItem.Click
        panAddressBar.BackColor = Color.LightYellow
        mnuForm1Stip.BackColor = Color.LightYellow
        My.Settings.ThemeColor = Color.LightYellow
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        LightYellowToolStripMenuItem.Checked = True
    End Sub

    'SilverToolStripMenuItem_Click handles Silver color switch
    Private Sub SilverToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SilverToolStripMenuItem.Click
        panAddressBar.BackColor = Color.LightGray
        mnuForm1Stip.BackColor = Color.LightGray
        My.Settings.ThemeColor = Color.LightGray
        My.Settings.Save()
        procFocusReturn()
        procUncheckColors()
        SilverToolStripMenuItem.Checked = True
    End Sub
    'UserColorToolStripTextBox_KeyDown handling user input 
    Private Sub UserColorToolStripTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UserColorToolStripTextBox.KeyDown
        ' Same parsing as procSetColorTheme but from the menu box; afterwards it clears every
        ' preset mark and checks none, since a typed colour matches no preset item.
        If e.KeyCode = Keys.Enter Then
            Dim UserColor As String
            UserColor = UserColorToolStripTextBox.Text
            My.Settings.ThemeColor = Color.FromName(UserColor)
            Try
                If Mid(UserColor, 1, 1) = "#" Then My.Settings.ThemeColor = ColorTranslator.FromHtml(UserColor)
            Catch MyExeption As System.ArgumentException
                ' A mistyped hex value keeps the colour the bars already have.
                My.Settings.ThemeColor = panAddressBar.BackColor
            End Try
            panAddressBar.BackColor = My.Settings.ThemeColor
            mnuForm1Stip.BackColor = My.Settings.ThemeColor
            My.Settings.Save()
            procFocusReturn()
            procUncheckColors()
        End If
    End Sub
    'UserColorToolStripTextBox_GotFocus handling user input 
    Private Sub UserColorToolStripTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserColorToolStripTextBox.GotFocus
        ' Same placeholder scheme as the search box; typed text is shown in dim grey instead of
        ' black.
        If UserColorToolStripTextBox.ForeColor = Color.Silver And UserColorToolStripTextBox.Text = "Введите цвет..." Then
            UserColorToolStripTextBox.ForeColor = Color.DimGray
            UserColorToolStripTextBox.Text = ""
        End If
    End Sub
    'UserColorToolStripTextBox_LostFocus handling user input 
    Private Sub UserColorToolStripTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserColorToolStripTextBox.LostFocus
        If UserColorToolStripTextBox.Text = "" Then
            UserColorToolStripTextBox.ForeColor = Color.Silver
            UserColorToolStripTextBox.Text = "Введите цвет..."
        End If
    End Sub

    'procUncheckColors unchecks color menu items
    Private Sub procUncheckColors()
        ' Called before a preset is checked and after a typed colour, so at most one colour item
        ' shows a mark.
        Me.AzureToolStripMenuItem.Checked = False
        Me.AquaToolStripMenuItem.Checked = False
        Me.DefaultBlueToolStripMenuItem.Checked = False
        Me.PaleGreenToolStripMenuItem.Checked = False
        Me.BeigeToolStripMenuItem.Checked = False
        Me.PinkToolStripMenuItem.Checked = False
        Me.LightYellowToolStripMenuItem.Checked = False
        Me.SilverToolStripMenuItem.Checked = False
    End Sub


    'Show app and webpage info
    Private Sub SystemInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemInfoToolStripMenuItem.Click
        ' The return value is not needed here because no address-bar navigation follows.
        showSystemInfo()
        procFocusReturn()
    End Sub

    'FullOpacityToolStripMenuItem_Click processes the opacity menu extension
    Private Sub FullOpacityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullOpacityToolStripMenuItem.Click
        ' Each opacity item clears all three marks first, so exactly one ends checked; the checked
        ' state of the dynamic item is what Form1_Move tests.
        procUncheckOpacityModes()
        Me.Opacity = 1
        My.Settings.OpacityMode = 0
        My.Settings.Save()
        Me.FullOpacityToolStripMenuItem.Checked = True
    End Sub

    'HalfOpacityToolStripMenuItem_Click processes the opacity menu extension
    Private Sub HalfOpacityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HalfOpacityToolStripMenuItem.Click
        procUncheckOpacityModes()
        ' Modes 1 and 2 rest at the same 0.9; they differ only in Form1_Move, which dims the
        ' window while it moves in mode 2.
        Me.Opacity = sysOpacityOnStanding
        My.Settings.OpacityMode = 1
        My.Settings.Save()
        Me.HalfOpacityToolStripMenuItem.Checked = True
    End Sub

    'DynamicOpacityToolStripMenuItem_Click processes the opacity menu extension
    Private Sub DynamicOpacityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DynamicOpacityToolStripMenuItem.Click
        procUncheckOpacityModes()
        Me.Opacity = sysOpacityOnStanding
        My.Settings.OpacityMode = 2
        My.Settings.Save()
        Me.DynamicOpacityToolStripMenuItem.Checked = True
    End Sub

    'procUncheckOpacityModes unchecks all opacity menu items
    Private Sub procUncheckOpacityModes()
        Me.FullOpacityToolStripMenuItem.Checked = False
        Me.HalfOpacityToolStripMenuItem.Checked = False
        Me.DynamicOpacityToolStripMenuItem.Checked = False
    End Sub

    'StartPageToolStripMenuItem_Click listener and processor of start page choice
    Private Sub StartPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartPageToolStripMenuItem.Click
        ' Launch-page choices are only saved here; Form1_Load reads them on the next start.
        Me.StartPageToolStripMenuItem.Checked = True
        Me.BlankPageToolStripMenuItem.Checked = False
        Me.LastPageToolStripMenuItem.Checked = False
        My.Settings.AppLaunchPage = 0
        My.Settings.Save()
    End Sub

    'BlankPageToolStripMenuItem_Click listener and processor of start page choice
    Private Sub BlankPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlankPageToolStripMenuItem.Click
        Me.StartPageToolStripMenuItem.Checked = False
        Me.BlankPageToolStripMenuItem.Checked = True
        Me.LastPageToolStripMenuItem.Checked = False
        My.Settings.AppLaunchPage = 1
        My.Settings.Save()
    End Sub

    'LastPageToolStripMenuItem_Click listener and processor of start page choice
    Private Sub LastPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastPageToolStripMenuItem.Click
        Me.StartPageToolStripMenuItem.Checked = False
        Me.BlankPageToolStripMenuItem.Checked = False
        Me.LastPageToolStripMenuItem.Checked = True
        My.Settings.AppLaunchPage = 2
        My.Settings.Save()
    End Sub

    'mnuForm1About_Click show the About application window
    Private Sub mnuForm1About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuForm1About.Click
        ' Shows the about window without making it modal.
        AboutBox1.Visible = True
    End Sub
#End Region

#Region "Timers"
    'Form1_Move handling window moving
    Private Sub Form1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Dynamic mode is detected from the menu check mark, not from My.Settings, so the two must
        ' stay in step. Each move dims the window and restarts tmrOpacityRestore by disabling and
        ' re-enabling it, so the opacity comes back only after moves have stopped for one full
        ' interval.
        If Me.DynamicOpacityToolStripMenuItem.Checked = True Then
            Me.Opacity = sysOpacityOnTracking
            tmrOpacityRestore.Enabled = False
            tmrOpacityRestore.Enabled = True
        End If
    End Sub

    'tmrOpacityRestore_Tick timer to return an opacity on the window moving
    Private Sub tmrOpacityRestore_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrOpacityRestore.Tick
        ' From the first tick onward the interval is 200 ms, so later restores come 200 ms after
        ' the last move.
        tmrOpacityRestore.Interval = 200
        Me.Opacity = sysOpacityOnStanding
        tmrOpacityRestore.Enabled = False
    End Sub

    'tmrSmartLaunch_Tick smoothes the 'smart' app launch process 
    Private Sub tmrSmartLaunch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSmartLaunch.Tick
        ' Each tick adds 0.05; after about twenty ticks the value passes 1 and the fade ends.
        ' Stopping the timer first means no later tick can change the opacity again.
        sysSmartLaunch = sysSmartLaunch + 0.05
        If sysSmartLaunch > 1 Then
            tmrSmartLaunch.Enabled = False
            ' AppOpacity is applied to the window and the about box; for modes 0 to 2 the cases
            ' below then overwrite the window's value, so only another stored mode keeps it.
            Me.Opacity = My.Settings.AppOpacity
            AboutBox1.Opacity = My.Settings.AppOpacity
            Select Case My.Settings.OpacityMode
                Case 0
                    Me.Opacity = 1
                    Me.FullOpacityToolStripMenuItem.Checked = True
                    Exit Sub
                Case 1
                    Me.Opacity = sysOpacityOnStanding
                    Me.HalfOpacityToolStripMenuItem.Checked = True
                    Exit Sub
                Case 2
                    Me.Opacity = sysOpacityOnStanding
                    Me.DynamicOpacityToolStripMenuItem.Checked = True
                    Exit Sub
            End Select
            Exit Sub
        End If
        ' While fading, the window shows the accumulated value, for example 0.35 after seven
        ' ticks.
        Me.Opacity = sysSmartLaunch
    End Sub

    ''' <summary>
    ''' Runs as the window handle goes away, after FormClosing; the address saved here is what
    ''' launch mode 2 opens next time.
    ''' </summary>
    Private Sub Form1_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        My.Settings.URLLastVisited = wbrWebBrowser.Url
        My.Settings.Save()
    End Sub

#End Region

End Class
