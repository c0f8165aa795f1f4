<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Можно изменять ее при помощи конструктора форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.panAddressBar = New System.Windows.Forms.Panel()
        Me.lblAddrNote = New System.Windows.Forms.Label()
        Me.txbUrl = New System.Windows.Forms.TextBox()
        Me.pbxOpen = New System.Windows.Forms.PictureBox()
        Me.pbxStop = New System.Windows.Forms.PictureBox()
        Me.pbxNext = New System.Windows.Forms.PictureBox()
        Me.pbxPrev = New System.Windows.Forms.PictureBox()
        Me.pbxSaveAs = New System.Windows.Forms.PictureBox()
        Me.panDocStatus = New System.Windows.Forms.Panel()
        Me.lblDocStatus = New System.Windows.Forms.Label()
        Me.pbxBWRLogo = New System.Windows.Forms.PictureBox()
        Me.panGeneral = New System.Windows.Forms.Panel()
        Me.panWebBrowser = New System.Windows.Forms.Panel()
        Me.wbrWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.tmrDocLoad = New System.Windows.Forms.Timer(Me.components)
        Me.ttpSaveAs = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ttpPrev = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttpNext = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttpStop = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttpOpen = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuForm1Stip = New System.Windows.Forms.MenuStrip()
        Me.mnuForm1File = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmForm1OpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmForm1SaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.itmForm1PageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmForm1Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmForm1PagePreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.itmForm1PageProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmForm1Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForm1Navigation = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackToPreviousPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToTheHomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForm1Bookmarks = New System.Windows.Forms.ToolStripMenuItem()
        Me.AliveFantasyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DigitalFantasyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BwRStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BwRHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForm1Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAppearance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuThemes = New System.Windows.Forms.ToolStripMenuItem()
        Me.AzureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AquaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultBlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SilverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaleGreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeigeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LightYellowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserColorToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.mnuOpacityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullOpacityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HalfOpacityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DynamicOpacityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStartPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlankPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForm1About = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleSearchToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.tmrOpacityRestore = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSmartLaunch = New System.Windows.Forms.Timer(Me.components)
        Me.panAddressBar.SuspendLayout()
        CType(Me.pbxOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxSaveAs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDocStatus.SuspendLayout()
        CType(Me.pbxBWRLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panGeneral.SuspendLayout()
        Me.panWebBrowser.SuspendLayout()
        Me.mnuForm1Stip.SuspendLayout()
        Me.SuspendLayout()
        '
        'panAddressBar
        '
        Me.panAddressBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panAddressBar.Controls.Add(Me.lblAddrNote)
        Me.panAddressBar.Controls.Add(Me.txbUrl)
        Me.panAddressBar.Controls.Add(Me.pbxOpen)
        Me.panAddressBar.Controls.Add(Me.pbxStop)
        Me.panAddressBar.Controls.Add(Me.pbxNext)
        Me.panAddressBar.Controls.Add(Me.pbxPrev)
        Me.panAddressBar.Controls.Add(Me.pbxSaveAs)
        Me.panAddressBar.Controls.Add(Me.panDocStatus)
        Me.panAddressBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.panAddressBar.Location = New System.Drawing.Point(0, 0)
        Me.panAddressBar.Name = "panAddressBar"
        Me.panAddressBar.Size = New System.Drawing.Size(782, 37)
        Me.panAddressBar.TabIndex = 1
        '
        'lblAddrNote
        '
        Me.lblAddrNote.AutoSize = True
        Me.lblAddrNote.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblAddrNote.Location = New System.Drawing.Point(176, 10)
        Me.lblAddrNote.Name = "lblAddrNote"
        Me.lblAddrNote.Size = New System.Drawing.Size(44, 18)
        Me.lblAddrNote.TabIndex = 3
        Me.lblAddrNote.Text = "Адрес"
        Me.lblAddrNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txbUrl
        '
        Me.txbUrl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txbUrl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.txbUrl.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txbUrl.Location = New System.Drawing.Point(225, 8)
        Me.txbUrl.MaxLength = 2048
        Me.txbUrl.Name = "txbUrl"
        Me.txbUrl.Size = New System.Drawing.Size(467, 23)
        Me.txbUrl.TabIndex = 0
        '
        'pbxOpen
        '
        Me.pbxOpen.Image = CType(resources.GetObject("pbxOpen.Image"), System.Drawing.Image)
        Me.pbxOpen.Location = New System.Drawing.Point(2, 2)
        Me.pbxOpen.Name = "pbxOpen"
        Me.pbxOpen.Size = New System.Drawing.Size(32, 32)
        Me.pbxOpen.TabIndex = 7
        Me.pbxOpen.TabStop = False
        '
        'pbxStop
        '
        Me.pbxStop.Image = CType(resources.GetObject("pbxStop.Image"), System.Drawing.Image)
        Me.pbxStop.Location = New System.Drawing.Point(134, 2)
        Me.pbxStop.Name = "pbxStop"
        Me.pbxStop.Size = New System.Drawing.Size(32, 32)
        Me.pbxStop.TabIndex = 6
        Me.pbxStop.TabStop = False
        '
        'pbxNext
        '
        Me.pbxNext.Image = CType(resources.GetObject("pbxNext.Image"), System.Drawing.Image)
        Me.pbxNext.Location = New System.Drawing.Point(101, 2)
        Me.pbxNext.Name = "pbxNext"
        Me.pbxNext.Size = New System.Drawing.Size(32, 32)
        Me.pbxNext.TabIndex = 7
        Me.pbxNext.TabStop = False
        '
        'pbxPrev
        '
        Me.pbxPrev.Image = CType(resources.GetObject("pbxPrev.Image"), System.Drawing.Image)
        Me.pbxPrev.Location = New System.Drawing.Point(68, 2)
        Me.pbxPrev.Name = "pbxPrev"
        Me.pbxPrev.Size = New System.Drawing.Size(32, 32)
        Me.pbxPrev.TabIndex = 7
        Me.pbxPrev.TabStop = False
        '
        'pbxSaveAs
        '
        Me.pbxSaveAs.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbxSaveAs.Image = CType(resources.GetObject("pbxSaveAs.Image"), System.Drawing.Image)
        Me.pbxSaveAs.Location = New System.Drawing.Point(35, 2)
        Me.pbxSaveAs.Name = "pbxSaveAs"
        Me.pbxSaveAs.Size = New System.Drawing.Size(32, 32)
        Me.pbxSaveAs.TabIndex = 5
        Me.pbxSaveAs.TabStop = False
        '
        'panDocStatus
        '
        Me.panDocStatus.Controls.Add(Me.lblDocStatus)
        Me.panDocStatus.Controls.Add(Me.pbxBWRLogo)
        Me.panDocStatus.Dock = System.Windows.Forms.DockStyle.Right
        Me.panDocStatus.Location = New System.Drawing.Point(698, 0)
        Me.panDocStatus.Name = "panDocStatus"
        Me.panDocStatus.Size = New System.Drawing.Size(84, 37)
        Me.panDocStatus.TabIndex = 4
        '
        'lblDocStatus
        '
        Me.lblDocStatus.BackColor = System.Drawing.Color.Cyan
        Me.lblDocStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDocStatus.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblDocStatus.Location = New System.Drawing.Point(2, 8)
        Me.lblDocStatus.Name = "lblDocStatus"
        Me.lblDocStatus.Size = New System.Drawing.Size(73, 24)
        Me.lblDocStatus.TabIndex = 4
        Me.lblDocStatus.Text = "Загрузка.."
        Me.lblDocStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbxBWRLogo
        '
        Me.pbxBWRLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxBWRLogo.Image = CType(resources.GetObject("pbxBWRLogo.Image"), System.Drawing.Image)
        Me.pbxBWRLogo.Location = New System.Drawing.Point(0, 6)
        Me.pbxBWRLogo.Name = "pbxBWRLogo"
        Me.pbxBWRLogo.Size = New System.Drawing.Size(76, 27)
        Me.pbxBWRLogo.TabIndex = 2
        Me.pbxBWRLogo.TabStop = False
        '
        'panGeneral
        '
        Me.panGeneral.Controls.Add(Me.panWebBrowser)
        Me.panGeneral.Controls.Add(Me.panAddressBar)
        Me.panGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panGeneral.Location = New System.Drawing.Point(0, 27)
        Me.panGeneral.Name = "panGeneral"
        Me.panGeneral.Size = New System.Drawing.Size(782, 439)
        Me.panGeneral.TabIndex = 2
        '
        'panWebBrowser
        '
        Me.panWebBrowser.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panWebBrowser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panWebBrowser.Controls.Add(Me.wbrWebBrowser)
        Me.panWebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panWebBrowser.Location = New System.Drawing.Point(0, 37)
        Me.panWebBrowser.Name = "panWebBrowser"
        Me.panWebBrowser.Size = New System.Drawing.Size(782, 402)
        Me.panWebBrowser.TabIndex = 2
        '
        'wbrWebBrowser
        '
        Me.wbrWebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbrWebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.wbrWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbrWebBrowser.Name = "wbrWebBrowser"
        Me.wbrWebBrowser.Size = New System.Drawing.Size(778, 398)
        Me.wbrWebBrowser.TabIndex = 2
        Me.wbrWebBrowser.Url = New System.Uri("http://www.start-page.example/", System.UriKind.Absolute)
        '
        'tmrDocLoad
        '
        Me.tmrDocLoad.Interval = 1200
        '
        'ttpSaveAs
        '
        Me.ttpSaveAs.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Web documents|*.htm;*.html;*.mht|Plain text|*.txt"
        Me.dlgOpen.InitialDirectory = "%USERPROFILE%"
        '
        'ttpPrev
        '
        Me.ttpPrev.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'ttpNext
        '
        Me.ttpNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'ttpStop
        '
        Me.ttpStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'ttpOpen
        '
        Me.ttpOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'mnuForm1Stip
        '
        Me.mnuForm1Stip.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnuForm1Stip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuForm1File, Me.mnuForm1Navigation, Me.mnuForm1Bookmarks, Me.mnuForm1Tools, Me.mnuForm1About, Me.GoogleSearchToolStripTextBox})
        Me.mnuForm1Stip.Location = New System.Drawing.Point(0, 0)
        Me.mnuForm1Stip.Name = "mnuForm1Stip"
        Me.mnuForm1Stip.Size = New System.Drawing.Size(782, 27)
        Me.mnuForm1Stip.TabIndex = 3
        Me.mnuForm1Stip.Text = "MenuStrip1"
        '
        'mnuForm1File
        '
        Me.mnuForm1File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmForm1OpenFile, Me.itmForm1SaveAs, Me.ToolStripSeparator1, Me.itmForm1PageSetup, Me.itmForm1Print, Me.itmForm1PagePreview, Me.ToolStripSeparator2, Me.itmForm1PageProperties, Me.itmForm1Exit})
        Me.mnuForm1File.Name = "mnuForm1File"
        Me.mnuForm1File.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuForm1File.Size = New System.Drawing.Size(48, 23)
        Me.mnuForm1File.Text = "Файл"
        '
        'itmForm1OpenFile
        '
        Me.itmForm1OpenFile.Image = CType(resources.GetObject("itmForm1OpenFile.Image"), System.Drawing.Image)
        Me.itmForm1OpenFile.Name = "itmForm1OpenFile"
        Me.itmForm1OpenFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.itmForm1OpenFile.Size = New System.Drawing.Size(242, 22)
        Me.itmForm1OpenFile.Text = "Открыть..."
        '
        'itmForm1SaveAs
        '
        Me.itmForm1SaveAs.Image = CType(resources.GetObject("itmForm1SaveAs.Image"), System.Drawing.Image)
        Me.itmForm1SaveAs.Name = "itmForm1SaveAs"
        Me.itmForm1SaveAs.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.itmForm1SaveAs.Size = New System.Drawing.Size(242, 22)
        Me.itmForm1SaveAs.Text = "Сохранить..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(239, 6)
        '
        'itmForm1PageSetup
        '
        Me.itmForm1PageSetup.Name = "itmForm1PageSetup"
        Me.itmForm1PageSetup.Size = New System.Drawing.Size(242, 22)
        Me.itmForm1PageSetup.Text = "Параметры печати..."
        '
        'itmForm1Print
        '
        Me.itmForm1Print.Name = "itmForm1Print"
        Me.itmForm1Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.itmForm1Print.Size = New System.Drawing.Size(242, 22)
        Me.itmForm1Print.Text = "Печать..."
        '
        'itmForm1PagePreview
        '
        Me.itmForm1PagePreview.Name = "itmForm1PagePreview"
        Me.itmForm1PagePreview.Size = New System.Drawing.Size(242, 22)
        Me.itmForm1PagePreview.Text = "Предварительный просмотр..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(239, 6)
        '
        'itmForm1PageProperties
        '
        Me.itmForm1PageProperties.Name = "itmForm1PageProperties"
        Me.itmForm1PageProperties.Size = New System.Drawing.Size(242, 22)
        Me.itmForm1PageProperties.Text = "Свойства..."
        '
        'itmForm1Exit
        '
        Me.itmForm1Exit.Image = CType(resources.GetObject("itmForm1Exit.Image"), System.Drawing.Image)
        Me.itmForm1Exit.Name = "itmForm1Exit"
        Me.itmForm1Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.itmForm1Exit.Size = New System.Drawing.Size(242, 22)
        Me.itmForm1Exit.Text = "Выход"
        '
        'mnuForm1Navigation
        '
        Me.mnuForm1Navigation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackToPreviousPageToolStripMenuItem, Me.NextPageToolStripMenuItem, Me.StopTransferToolStripMenuItem, Me.GoToTheHomePageToolStripMenuItem})
        Me.mnuForm1Navigation.Name = "mnuForm1Navigation"
        Me.mnuForm1Navigation.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuForm1Navigation.Size = New System.Drawing.Size(78, 23)
        Me.mnuForm1Navigation.Text = "Навигация"
        '
        'BackToPreviousPageToolStripMenuItem
        '
        Me.BackToPreviousPageToolStripMenuItem.Image = CType(resources.GetObject("BackToPreviousPageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BackToPreviousPageToolStripMenuItem.Name = "BackToPreviousPageToolStripMenuItem"
        Me.BackToPreviousPageToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.BackToPreviousPageToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.BackToPreviousPageToolStripMenuItem.Text = "Назад"
        '
        'NextPageToolStripMenuItem
        '
        Me.NextPageToolStripMenuItem.Image = CType(resources.GetObject("NextPageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NextPageToolStripMenuItem.Name = "NextPageToolStripMenuItem"
        Me.NextPageToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.NextPageToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.NextPageToolStripMenuItem.Text = "Вперёд"
        '
        'StopTransferToolStripMenuItem
        '
        Me.StopTransferToolStripMenuItem.Image = CType(resources.GetObject("StopTransferToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StopTransferToolStripMenuItem.Name = "StopTransferToolStripMenuItem"
        Me.StopTransferToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.StopTransferToolStripMenuItem.Text = "Остановить"
        '
        'GoToTheHomePageToolStripMenuItem
        '
        Me.GoToTheHomePageToolStripMenuItem.Image = CType(resources.GetObject("GoToTheHomePageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GoToTheHomePageToolStripMenuItem.Name = "GoToTheHomePageToolStripMenuItem"
        Me.GoToTheHomePageToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Home), System.Windows.Forms.Keys)
        Me.GoToTheHomePageToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.GoToTheHomePageToolStripMenuItem.Text = "Домашняя страница"
        '
        'mnuForm1Bookmarks
        '
        Me.mnuForm1Bookmarks.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AliveFantasyToolStripMenuItem, Me.DigitalFantasyToolStripMenuItem, Me.BwRStartToolStripMenuItem, Me.BwRHomeToolStripMenuItem})
        Me.mnuForm1Bookmarks.Name = "mnuForm1Bookmarks"
        Me.mnuForm1Bookmarks.Size = New System.Drawing.Size(70, 23)
        Me.mnuForm1Bookmarks.Text = "Закладки"
        '
        'AliveFantasyToolStripMenuItem
        '
        Me.AliveFantasyToolStripMenuItem.Name = "AliveFantasyToolStripMenuItem"
        Me.AliveFantasyToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AliveFantasyToolStripMenuItem.Text = "BelteLix's website"
        '
        'DigitalFantasyToolStripMenuItem
        '
        Me.DigitalFantasyToolStripMenuItem.Name = "DigitalFantasyToolStripMenuItem"
        Me.DigitalFantasyToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.DigitalFantasyToolStripMenuItem.Text = "BelteLix's blog"
        '
        'BwRStartToolStripMenuItem
        '
        Me.BwRStartToolStripMenuItem.Name = "BwRStartToolStripMenuItem"
        Me.BwRStartToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.BwRStartToolStripMenuItem.Text = "BwR - Старт"
        '
        'BwRHomeToolStripMenuItem
        '
        Me.BwRHomeToolStripMenuItem.Name = "BwRHomeToolStripMenuItem"
        Me.BwRHomeToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.BwRHomeToolStripMenuItem.Text = "BwR - Поддержка"
        '
        'mnuForm1Tools
        '
        Me.mnuForm1Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAppearance, Me.mnuStartPage, Me.SystemInfoToolStripMenuItem})
        Me.mnuForm1Tools.Name = "mnuForm1Tools"
        Me.mnuForm1Tools.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuForm1Tools.Size = New System.Drawing.Size(78, 23)
        Me.mnuForm1Tools.Text = "Настройка"
        '
        'mnuAppearance
        '
        Me.mnuAppearance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuThemes, Me.mnuOpacityToolStripMenuItem})
        Me.mnuAppearance.Name = "mnuAppearance"
        Me.mnuAppearance.Size = New System.Drawing.Size(209, 22)
        Me.mnuAppearance.Text = "Внешность"
        '
        'mnuThemes
        '
        Me.mnuThemes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AzureToolStripMenuItem, Me.AquaToolStripMenuItem, Me.DefaultBlueToolStripMenuItem, Me.SilverToolStripMenuItem, Me.PinkToolStripMenuItem, Me.PaleGreenToolStripMenuItem, Me.BeigeToolStripMenuItem, Me.LightYellowToolStripMenuItem, Me.UserColorToolStripTextBox})
        Me.mnuThemes.Name = "mnuThemes"
        Me.mnuThemes.Size = New System.Drawing.Size(153, 22)
        Me.mnuThemes.Text = "Темы"
        '
        'AzureToolStripMenuItem
        '
        Me.AzureToolStripMenuItem.BackColor = System.Drawing.Color.Azure
        Me.AzureToolStripMenuItem.Name = "AzureToolStripMenuItem"
        Me.AzureToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.AzureToolStripMenuItem.Text = "Лазурный"
        '
        'AquaToolStripMenuItem
        '
        Me.AquaToolStripMenuItem.BackColor = System.Drawing.Color.Aqua
        Me.AquaToolStripMenuItem.Name = "AquaToolStripMenuItem"
        Me.AquaToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.AquaToolStripMenuItem.Text = "Аква"
        '
        'DefaultBlueToolStripMenuItem
        '
        Me.DefaultBlueToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DefaultBlueToolStripMenuItem.Checked = True
        Me.DefaultBlueToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DefaultBlueToolStripMenuItem.Name = "DefaultBlueToolStripMenuItem"
        Me.DefaultBlueToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.DefaultBlueToolStripMenuItem.Text = "Синий (по умолчанию)"
        '
        'SilverToolStripMenuItem
        '
        Me.SilverToolStripMenuItem.BackColor = System.Drawing.Color.LightGray
        Me.SilverToolStripMenuItem.Name = "SilverToolStripMenuItem"
        Me.SilverToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SilverToolStripMenuItem.Text = "Серебристый"
        '
        'PinkToolStripMenuItem
        '
        Me.PinkToolStripMenuItem.BackColor = System.Drawing.Color.LightPink
        Me.PinkToolStripMenuItem.Name = "PinkToolStripMenuItem"
        Me.PinkToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.PinkToolStripMenuItem.Text = "Светло-розовый"
        '
        'PaleGreenToolStripMenuItem
        '
        Me.PaleGreenToolStripMenuItem.BackColor = System.Drawing.Color.PaleGreen
        Me.PaleGreenToolStripMenuItem.Name = "PaleGreenToolStripMenuItem"
        Me.PaleGreenToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.PaleGreenToolStripMenuItem.Text = "Зелёный"
        '
        'BeigeToolStripMenuItem
        '
        Me.BeigeToolStripMenuItem.BackColor = System.Drawing.Color.Beige
        Me.BeigeToolStripMenuItem.Name = "BeigeToolStripMenuItem"
        Me.BeigeToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.BeigeToolStripMenuItem.Text = "Бежевый"
        '
        'LightYellowToolStripMenuItem
        '
        Me.LightYellowToolStripMenuItem.BackColor = System.Drawing.Color.LightYellow
        Me.LightYellowToolStripMenuItem.Name = "LightYellowToolStripMenuItem"
        Me.LightYellowToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.LightYellowToolStripMenuItem.Text = "Светло-жёлтый"
        '
        'UserColorToolStripTextBox
        '
        Me.UserColorToolStripTextBox.AutoCompleteCustomSource.AddRange(New String() {"AliceBlue", "AntiqueWhite", "Aqua", "Aquamarine", "Azure", "Beige", "Bisque", "Black", "BlanchedAlmond", "Blue", "BlueViolet", "Brown", "BurlyWood", "CadetBlue", "Chartreuse", "Chocolate", "Coral", "CornflowerBlue", "Cornsilk", "Crimson", "Cyan", "DarkBlue", "DarkCyan", "DarkGoldenrod", "DarkGray", "DarkGreen", "DarkKhaki", "DarkMagenta", "DarkOliveGreen", "DarkOrange", "DarkOrchid", "DarkRed", "DarkSalmon", "DarkSeaGreen", "DarkSlateBlue", "DarkSlateGray", "DarkTurquoise", "DarkViolet", "DeepPink", "DeepSkyBlue", "DimGray", "DodgerBlue", "Firebrick", "FloralWhite", "ForestGreen", "Fuchsia", "Gainsboro", "GhostWhite", "Gold", "Goldenrod", "Gray", "Green", "GreenYellow", "Honeydew", "HotPink", "IndianRed", "Indigo", "Ivory", "Khaki", "Lavender", "LavenderBlush", "LawnGreen", "LemonChiffon", "LightBlue", "LightCoral", "LightCyan", "LightGoldenrodYellow", "LightGray", "LightGreen", "LightPink", "LightSalmon", "LightSeaGreen", "LightSkyBlue", "LightSlateGray", "LightSteelBlue", "LightYellow", "Lime", "LimeGreen", "Linen", "Magenta", "Maroon", "MediumAquamarine", "MediumBlue", "MediumOrchid", "MediumPurple", "MediumSeaGreen", "MediumSlateBlue", "MediumSpringGreen", "MediumTurquoise", "MediumVioletRed", "MidnightBlue", "MintCream", "MistyRose", "Moccasin", "NavajoWhite", "Navy", "OldLace", "Olive", "OliveDrab", "Orange", "OrangeRed", "Orchid", "PaleGoldenrod", "PaleGreen", "PaleTurquoise", "PaleVioletRed", "PapayaWhip", "PeachPuff", "Peru", "Pink", "Plum", "PowderBlue", "Purple", "Red", "RosyBrown", "RoyalBlue", "SaddleBrown", "Salmon", "SandyBrown", "SeaGreen", "SeaShell", "Sienna", "Silver", "SkyBlue", "SlateBlue", "SlateGray", "Snow", "SpringGreen", "SteelBlue", "Tan", "Teal", "Thistle", "Tomato", "Turquoise", "Violet", "Wheat", "White", "WhiteSmoke", "Yellow", "YellowGreen"})
        Me.UserColorToolStripTextBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.UserColorToolStripTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.UserColorToolStripTextBox.ForeColor = System.Drawing.Color.Silver
        Me.UserColorToolStripTextBox.MaxLength = 32
        Me.UserColorToolStripTextBox.Name = "UserColorToolStripTextBox"
        Me.UserColorToolStripTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UserColorToolStripTextBox.Text = "Введите цвет..."
        '
        'mnuOpacityToolStripMenuItem
        '
        Me.mnuOpacityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullOpacityToolStripMenuItem, Me.HalfOpacityToolStripMenuItem, Me.DynamicOpacityToolStripMenuItem})
        Me.mnuOpacityToolStripMenuItem.Name = "mnuOpacityToolStripMenuItem"
        Me.mnuOpacityToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.mnuOpacityToolStripMenuItem.Text = "Прозрачность"
        '
        'FullOpacityToolStripMenuItem
        '
        Me.FullOpacityToolStripMenuItem.Name = "FullOpacityToolStripMenuItem"
        Me.FullOpacityToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.FullOpacityToolStripMenuItem.Text = "Отключено"
        '
        'HalfOpacityToolStripMenuItem
        '
        Me.HalfOpacityToolStripMenuItem.Name = "HalfOpacityToolStripMenuItem"
        Me.HalfOpacityToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.HalfOpacityToolStripMenuItem.Text = "Постоянная"
        '
        'DynamicOpacityToolStripMenuItem
        '
        Me.DynamicOpacityToolStripMenuItem.Name = "DynamicOpacityToolStripMenuItem"
        Me.DynamicOpacityToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DynamicOpacityToolStripMenuItem.Text = "Динамическая"
        '
        'mnuStartPage
        '
        Me.mnuStartPage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartPageToolStripMenuItem, Me.BlankPageToolStripMenuItem, Me.LastPageToolStripMenuItem})
        Me.mnuStartPage.Name = "mnuStartPage"
        Me.mnuStartPage.Size = New System.Drawing.Size(209, 22)
        Me.mnuStartPage.Text = "Начальная страница"
        '
        'StartPageToolStripMenuItem
        '
        Me.StartPageToolStripMenuItem.Name = "StartPageToolStripMenuItem"
        Me.StartPageToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.StartPageToolStripMenuItem.Text = "Домашняя"
        '
        'BlankPageToolStripMenuItem
        '
        Me.BlankPageToolStripMenuItem.Name = "BlankPageToolStripMenuItem"
        Me.BlankPageToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.BlankPageToolStripMenuItem.Text = "Пустая"
        '
        'LastPageToolStripMenuItem
        '
        Me.LastPageToolStripMenuItem.Name = "LastPageToolStripMenuItem"
        Me.LastPageToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.LastPageToolStripMenuItem.Text = "Последняя посещённая"
        '
        'SystemInfoToolStripMenuItem
        '
        Me.SystemInfoToolStripMenuItem.Name = "SystemInfoToolStripMenuItem"
        Me.SystemInfoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SystemInfoToolStripMenuItem.Text = "Системная информация"
        '
        'mnuForm1About
        '
        Me.mnuForm1About.Name = "mnuForm1About"
        Me.mnuForm1About.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuForm1About.Size = New System.Drawing.Size(94, 23)
        Me.mnuForm1About.Text = "О программе"
        '
        'GoogleSearchToolStripTextBox
        '
        Me.GoogleSearchToolStripTextBox.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.GoogleSearchToolStripTextBox.ForeColor = System.Drawing.Color.Silver
        Me.GoogleSearchToolStripTextBox.MaxLength = 1024
        Me.GoogleSearchToolStripTextBox.Name = "GoogleSearchToolStripTextBox"
        Me.GoogleSearchToolStripTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GoogleSearchToolStripTextBox.Text = "Google"
        '
        'tmrOpacityRestore
        '
        Me.tmrOpacityRestore.Interval = 200
        '
        'tmrSmartLaunch
        '
        Me.tmrSmartLaunch.Interval = 50
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 466)
        Me.Controls.Add(Me.panGeneral)
        Me.Controls.Add(Me.mnuForm1Stip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuForm1Stip
        Me.MinimumSize = New System.Drawing.Size(480, 300)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Betweenweb Researcher 0.4.6"
        Me.panAddressBar.ResumeLayout(False)
        Me.panAddressBar.PerformLayout()
        CType(Me.pbxOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxSaveAs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDocStatus.ResumeLayout(False)
        CType(Me.pbxBWRLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panGeneral.ResumeLayout(False)
        Me.panWebBrowser.ResumeLayout(False)
        Me.mnuForm1Stip.ResumeLayout(False)
        Me.mnuForm1Stip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panAddressBar As System.Windows.Forms.Panel
    Friend WithEvents txbUrl As System.Windows.Forms.TextBox
    Friend WithEvents panGeneral As System.Windows.Forms.Panel
    Friend WithEvents wbrWebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents pbxBWRLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblAddrNote As System.Windows.Forms.Label
    Friend WithEvents panWebBrowser As System.Windows.Forms.Panel
    Friend WithEvents lblDocStatus As System.Windows.Forms.Label
    Friend WithEvents tmrDocLoad As System.Windows.Forms.Timer
    Friend WithEvents panDocStatus As System.Windows.Forms.Panel
    Friend WithEvents pbxSaveAs As System.Windows.Forms.PictureBox
    Friend WithEvents ttpSaveAs As System.Windows.Forms.ToolTip
    Friend WithEvents pbxStop As System.Windows.Forms.PictureBox
    Friend WithEvents pbxOpen As System.Windows.Forms.PictureBox
    Friend WithEvents pbxPrev As System.Windows.Forms.PictureBox
    Friend WithEvents pbxNext As System.Windows.Forms.PictureBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ttpPrev As System.Windows.Forms.ToolTip
    Friend WithEvents ttpNext As System.Windows.Forms.ToolTip
    Friend WithEvents ttpStop As System.Windows.Forms.ToolTip
    Friend WithEvents ttpOpen As System.Windows.Forms.ToolTip
    Friend WithEvents mnuForm1Stip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuForm1File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmForm1OpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmForm1SaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmForm1Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForm1Navigation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackToPreviousPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopTransferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToTheHomePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForm1About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForm1Tools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAppearance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuThemes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AzureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultBlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AquaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LightYellowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaleGreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeigeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoogleSearchToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SystemInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForm1Bookmarks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AliveFantasyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DigitalFantasyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BwRStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BwRHomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpacityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullOpacityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HalfOpacityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DynamicOpacityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrOpacityRestore As System.Windows.Forms.Timer
    Friend WithEvents tmrSmartLaunch As System.Windows.Forms.Timer
    Friend WithEvents itmForm1PageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmForm1Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmForm1PagePreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmForm1PageProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserColorToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SilverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStartPage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlankPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
