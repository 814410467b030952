' Starts the main form: a first run offers a one-time settings migration and import, and every
' other start opens the data file and builds the UI. Load decides between FirstRunGreeting and
' NormalStartUp, and FirstRunGreeting either hands off to the external data converter and closes
' the form or falls back to NormalStartUp. NormalStartUp finds or creates the data file, builds
' the shared _dsConfig and _dsHF objects and the feed list, then InitilazeUI lays out panels from
' the saved settings. The UpdateAndFill methods push pending changes of one table to the database
' and then refill that table from it.
Imports HappyFishDataSource
Imports Microsoft.VisualBasic.ApplicationServices
Imports ID3COM
Imports System.IO
Imports System.Drawing.Imaging


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Main Form Declarations and Objects"

    ''' <summary>
    ''' Keeps the feed items panel's caption and its dock tab text in step with one stored title, so
    ''' the panel must already exist before this is set.
    ''' </summary>
    Public Property PersistantFeedItemsPanelTitle() As String
        Get
            Return _persistantFeedItemsPanelTitle
        End Get
        Set(ByVal Value As String)
            _persistantFeedItemsPanelTitle = Value
            ' Text and TabText are both set because the panel can show either a window caption or
            ' a dock tab.
            _persistentFeedItemsPanel.Text = _persistantFeedItemsPanelTitle
            _persistentFeedItemsPanel.TabText = _persistantFeedItemsPanelTitle
        End Set
    End Property

#End Region

#Region " Main Form Load and Subroutine to Establish Datasets, ApplicationSettings, and Subscribe to Updates"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag is cleared and saved before the greeting runs, so the greeting is shown at most
        ' once even if it closes the form.
        If My.Settings.firstRun1405 Then
            My.Settings.firstRun1405 = False
            My.Settings.Save()
            FirstRunGreeting()
        Else
            NormalStartUp(False)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the first start only; every path ends either by launching the converter and closing
    ''' the form, or by calling NormalStartUp.
    ''' </summary>
    Private Sub FirstRunGreeting()
        ' Pulls settings from a previous install once; a failure is only logged, and the Finally
        ' clears the flag whether or not the upgrade worked.
        If My.Settings.doMigrateSettings Then
            Try
                My.Settings.Upgrade()
                My.Settings.Reload()
            Catch ex As Exception ' Settings upgrade failed or did not happen.  Do not panic.
                Console.WriteLine(ex.ToString)
            Finally
                My.Settings.doMigrateSettings = False
            End Try
        End If
        ' A preset data location skips the import prompt entirely and goes straight to a normal
        ' start that creates a missing data file without asking.
        If My.Settings.localDataDirectory = "" Then
            ' The default data file lives under My Documents, in the same folder that
            ' CreateStyleSheet writes to.
            My.Settings.localDataDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HappyFish Data\hf.sdf"
            My.Settings.Save()
            Dim importData As System.Windows.Forms.DialogResult = MessageBox.Show("Thank you for downloading and installing HappyFish.  If you are upgrading from version 1.0.0.x or later you can import your previous feeds,feed items, and most preferences including device settings." & vbNewLine & vbNewLine & "Data import from versions prior to 1.0.0.x is not supported." & vbNewLine & "In those cases use the export feature to save your feed subscription" & vbNewLine & "list as an OPML formated file and import your feeds (File > Import from OPML)." & vbNewLine & vbNewLine & "NOTE: No import is necessary if you are upgrading from version 1.4.0.x or later." & vbNewLine & vbNewLine & "Would you like to import data from a previous version?", "Import Data?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
            If importData = Windows.Forms.DialogResult.Yes Then
                ' When a file already sits at the default path, the user picks between a new file,
                ' overwriting it with imported data, or cancelling.
                If System.IO.File.Exists(My.Settings.localDataDirectory) Then
                    Dim overwrite As System.Windows.Forms.DialogResult = MessageBox.Show("A database file was found at" & My.Settings.localDataDirectory & vbNewLine & "Would you like to create a new database file?" & vbNewLine & vbNewLine & "Yes = Create new database file" & vbNewLine & "No = Overwrite the existing data with the data I will be importing" & vbNewLine & "Cancel = Cancel importing data", "Overwrite existing database?", MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Select Case overwrite
                        Case Windows.Forms.DialogResult.Yes
                            ' Only the "create new" choice builds a configuration before the
                            ' converter runs; the "overwrite" choice hands the existing file to
                            ' the converter as it is.
                            _dsConfig = New HFDataSetConfiguration(My.Settings.localDataDirectory, False, True, False)
                            ' The converter is started with "install" and this form closes, so the
                            ' import runs with the main window shut.
                            System.Diagnostics.Process.Start(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "HappyFish Data Converter SE.exe"), "install")
                            Me.Close()
                        Case Windows.Forms.DialogResult.No
                            System.Diagnostics.Process.Start(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "HappyFish Data Converter SE.exe"), "install")
                            Me.Close()
                        Case Windows.Forms.DialogResult.Cancel
                            ' A cancelled import still opens the program, but a missing data file
                            ' then leads to the prompt loop rather than silent creation.
                            NormalStartUp(False)
                    End Select
                Else
                    ' No data file yet: the converter needs one to import into, as in "Yes" above.
                    _dsConfig = New HFDataSetConfiguration(My.Settings.localDataDirectory, False, True, False)
                    System.Diagnostics.Process.Start(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "HappyFish Data Converter SE.exe"), "install")
                    Me.Close()
                End If
            Else
                NormalStartUp(True)
            End If
        Else
            NormalStartUp(True)
        End If
    End Sub

    ''' <summary>
    ''' When the flag is True a missing data file is created silently; when it is False the user is
    ''' asked for a location until a file exists or the dialog requests exit.
    ''' </summary>
    Private Sub NormalStartUp(ByVal createMissingDBFileWithoutPrompting As Boolean)
        Dim runTransientDBSetup As Boolean = False
        ' Any command-line argument ends this start: the message asks the user to start the
        ' program first, then the form closes.
        If My.Application.CommandLineArgs.Count > 0 Then
            MsgBox("Please start HappyFish, then try your one-click subscription again.")
            Me.Close()
            Exit Sub
        End If
        ' Make a new error-handling object.
        Dim newEh As New CleanUpOnIsle7()
        ' Add the event handler.
        AddHandler Application.ThreadException, AddressOf newEh.MopUp

        Dim _viaDataDialogNewLocalDB As New DataSourceDialog(Me)
        _viaDataDialogNewLocalDB.StartPosition = FormStartPosition.CenterScreen
        ' The location dialog is shown up front only when the user chose to be asked at every
        ' start; otherwise the stored path is used directly.
        If My.Settings.promptForDBLocationAtStartup Then _viaDataDialogNewLocalDB.ShowDialog()
        Dim currentCheckFile As String
        If Not _exitRequestedByViaDataDialog Then
            currentCheckFile = GetPathToDataFile()
            ' Loops until the path names an existing file. With silent creation it leaves at once
            ' and marks the file for setup; otherwise each pass shows the dialog again and
            ' re-reads the path.
            While Not System.IO.File.Exists(currentCheckFile)
                If createMissingDBFileWithoutPrompting Then
                    runTransientDBSetup = True
                    Exit While
                End If
                MsgBox("HappyFish data file not found.")
                _viaDataDialogNewLocalDB.ShowDialog()
                If _exitRequestedByViaDataDialog Then
                    Exit While
                End If
                currentCheckFile = GetPathToDataFile()
            End While
        End If
        If Not _exitRequestedByViaDataDialog Then
            ' runTransientDBSetup is True only when the file was missing and silent creation was
            ' allowed, and that is the only case in which it is passed as True here.
            _dsConfig = New HFDataSetConfiguration(currentCheckFile, False, runTransientDBSetup, False)
            _dsHF = _dsConfig.HFDataSet
            ' Builds the feed list first, since it reads from _dsHF, which was set on the line
            ' above.
            FillAllFeedsList()
            ' Check for plugin devices and their respective drivers
            Dim plugins() As PluginService.AvailablePlugin = PluginService.FindPlugins(Application.StartupPath & "\plugins", "HFInterfaces.IDevice")
            If plugins Is Nothing Then
            Else
                PassInPlugins(plugins)
            End If
            ' Any one device of the MTP type clears _skipMTPDevicePoll; the loop stops at the
            ' first one found.
            For Each mtpDevice As HappyFishDataSource.dsHappyFish.devicesRow In _dsHF.devices
                If mtpDevice.devicetype = HFInterfaces.DeviceTypes.MTP Then
                    _skipMTPDevicePoll = False
                    Exit For
                End If
            Next
            ' Application settings are built before InitilazeUI because the UI reads window size,
            ' browser home page and device options from them.
            _appSettings = New ApplicationSettings(_dsHF, _dsConfig.taAppSettings)
            InitilazeUI()
            tmrFeedCheck.Start()
        ElseIf _exitRequestedByViaDataDialog Then
            Me.Close()
        End If
        ' The style sheet check runs after either branch above, so it also runs when the form is
        ' closing; the startup timer is enabled in both cases too.
        If Not System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HappyFish Data\hfstylesheet.css") Then
            CreateStyleSheet()
        End If
        tmrStartup.Enabled = True
    End Sub

    Private Sub CreateStyleSheet()
        If Not System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HappyFish Data") Then
            System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HappyFish Data")
        End If
        ' FileMode.Create truncates any existing file, so the sheet is always rewritten in full
        ' from the lines below.
        Dim CSSFile As New FileStream(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HappyFish Data\hfstylesheet.css", FileMode.Create)
        Dim sWriter As New StreamWriter(CSSFile)
        With sWriter
            .WriteLine("body {padding: 5px; font-size: 14px; color: black; font-family: arial, sans-serif; line-height: 1.25em; background-color: #678FC2;}")
            .WriteLine("a {text-decoration: none; color: White;}")
            .WriteLine("a:hover {text-decoration: none; color: White;}")
            .WriteLine("a:visited {color: white;}")
            .WriteLine(".feed-info-header-a {color: navy; text-decoration: none; font-size: 16px;}")
            .WriteLine(".feed-item-header-a {color: White; text-decoration: none; font-size: 16px;}")
            .WriteLine(".feed-info-header-a:hover {color: white; text-decoration: underline;}")
            .WriteLine(".feed-item-header-a:hover {color: White; text-decoration: underline;}")
            .WriteLine("img {float:left; border: none; margin-right: 8px;}")
            .WriteLine(".posted-by-div {color: silver; text-align: right; padding: 3px;}")
            .WriteLine(".enclosure-info-div {border:1px solid silver;}")
            .WriteLine(".enclosure-info-header-div {color: White; background-color: #7598C4; padding: 3px;}")
            .WriteLine(".outer-div {border:1px solid silver;}")
            .WriteLine(".masthead-div {font-weight: bold; padding: 5px; color: white; border-bottom: 2px solid #7598C4;}")
            .WriteLine(".inner-div {padding:5px;}")
            .WriteLine(".feed-info-div {border:1px solid silver;}")
            .WriteLine(".feed-info-header-div {font-weight:bold; color:white; padding: 5px; border-bottom: 2px solid #7598C4;}")
        End With
        ' Flush before Close makes sure the buffered CSS reaches the stream, and the writer is
        ' closed before its underlying FileStream.
        sWriter.Flush()
        sWriter.Close()
        CSSFile.Close()
    End Sub

    Public Sub PromptForProxyCredentials()
        ' Shows the credentials dialog modally and writes its DialogResult to the console.
        Console.WriteLine(New ProxyCredentialsDialog(Me).ShowDialog)
    End Sub

    Public Sub OneClickSubscribe(ByVal filePath As String)
        ' A minimized window is restored with a sizable border and a taskbar entry before the
        ' subscription is shown.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.ShowInTaskbar = True
            Me.WindowState = FormWindowState.Normal
        End If
        Try
            If Not filePath Is Nothing Or Not filePath = "" Then
                Dim fi As New FileInfo(filePath)
                If fi.Exists Then
                    ' Only the first line of the file is read; it holds the address to subscribe
                    ' to.
                    Dim sReader As New StreamReader(filePath)
                    Dim importURL As String = sReader.ReadLine
                    sReader.Close()
                    ' The test trims and lower-cases the line, so " list.OPML " opens the OPML
                    ' viewer. Any other line goes to the feed panel as read, untrimmed.
                    If importURL.Trim.ToLower.EndsWith(".opml") Then
                        ShowOPMLPanel()
                        _persistentOPMLViewer.LoadOPMLDocFromOneClick(importURL.Trim)
                    Else
                        _persistentFeedPanel.AddNewFeed(importURL)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub InitilazeUI()
        ' Size and location come from the stored window settings before layout starts, so the
        ' window opens where it was last left.
        Me.Size = New System.Drawing.Size(_appSettings.WindowWidth, _appSettings.WindowHeight)
        Me.Location = New System.Drawing.Point(_appSettings.LocationX, _appSettings.LocationY)
        Me.SuspendLayout()
        ' The dock panel fills pnlMain and is brought to the front so it sits above the other
        ' children of that panel.
        _dockPanel.Parent = pnlMain
        _dockPanel.Dock = DockStyle.Fill
        _dockPanel.BringToFront()
        _dockPanel.DocumentStyle = WeifenLuo.WinFormsUI.DocumentStyles.DockingWindow
        Me.ResumeLayout()
        tbFeed.Visible = My.Settings.showPanelsToolbar
        mnuView_ShowPanelToolbar.Checked = My.Settings.showPanelsToolbar
        tbCommon.Visible = My.Settings.showCommonToolbar
        mnuView_ShowCommonToolbar.Checked = My.Settings.showCommonToolbar
        tbSearchStrip.Visible = My.Settings.showSearchToolbar
        mnuView_ShowSearchToolbar.Checked = My.Settings.showSearchToolbar
        tsmiQuickSearchAuthor.Checked = My.Settings.quickSearchAuthor
        tsmiQuickSearchItemCategory.Checked = My.Settings.quickSearchItemCategory
        tsmiQuickSearchDescription.Checked = My.Settings.quickSearchDescription
        tsmiQuickSearchTitle.Checked = My.Settings.quickSearchTitle
        tsmiQuickSearchTags.Checked = My.Settings.quickSearchTags
        ' At most one enclosure filter item is checked; a stored value outside the three cases
        ' leaves all three unchecked.
        Select Case My.Settings.quickSearchEnclosures
            Case EnclosureStatus.WithoutEnclosures
                tsmiQuickSearchWithoutEnclosures.Checked = True
            Case EnclosureStatus.WithEnclosures
                tsmiQuickSearchWithEnclosures.Checked = True
            Case EnclosureStatus.WithOrWithoutEnclosures
                tsmiQuickSearchWithOrWithoutEnclosures.Checked = True
        End Select
        If Not My.Settings.quickSearchCache = "" Then
            ' The cache holds past searches joined by '^'; empty pieces are skipped, so
            ' "news^^mp3^" adds just "news" and "mp3".
            Dim caches() As String = My.Settings.quickSearchCache.Split(New Char() {"^"c})
            For Each s As String In caches
                If Not s = "" Then cboQuickSearchString.Items.Add(s)
            Next
        End If
        ShowFeedsPanel(True)
        ShowPersistantFeedItemsPanel(True)
        ShowDownloadMonitorPanel(True)
        ShowSynchronizationPanel(True)
        ' Activated last among the panels so that feed items is the visible one when the form
        ' appears.
        _persistentFeedItemsPanel.Activate()
        ' The default option uses the browser's own home page; any other option navigates to the
        ' stored custom address.
        If _appSettings.BrowserHomePageOption = HFInterfaces.IApplicationSettings.BrowserHomepageOptions.Default Then
            _persistentFeedItemsPanel.wbBrowser.GoHome()
        Else
            _persistentFeedItemsPanel.wbBrowser.Navigate(_appSettings.CustomHomePage)
        End If
        SetSysTrayIconState(SysTrayIconStates.Normal)

        ' The device poll at start runs only when that option is set; the menu check below mirrors
        ' the same setting either way.
        If _appSettings.DevicePollAtStartup Then
            PollForDevices()
        End If
        mnuOptions_PollForDevicesOnStart.Checked = _appSettings.DevicePollAtStartup
        mnuOptions_KeepDevicesSynced.Checked = _appSettings.SyncIfNewMaterial
        ' Credentials are asked for at start only when a custom proxy is chosen and it needs
        ' authentication.
        If _
            My.Settings.proxyOption = HFInterfaces.IApplicationSettings.ProxyOptions.CustomProxy AndAlso
            My.Settings.proxyRequiresAuthentication = True Then
            Dim proxyDialogResult As System.Windows.Forms.DialogResult = New ProxyCredentialsDialog(Me).ShowDialog()
        End If
    End Sub

    Private Sub PassInPlugins(ByVal Plugins() As PluginService.AvailablePlugin)
        _plugins = Plugins
    End Sub

#End Region

#Region " Main Form Persistent Data Subroutines"

    ''' <summary>
    ''' Rebuilds _allFeeds from scratch: one LocalFeed per feed row except feed id 0, in ascending
    ''' title order, each sharing the dataset, the table adapters and the in-progress flag.
    ''' </summary>
    Public Sub FillAllFeedsList()
        _allFeeds.Clear()
        Dim drFeeds() As HappyFishDataSource.dsHappyFish.feedsRow = _dsHF.feeds.Select("feedid <> '0'", "title ASC")
        For Each dr As HappyFishDataSource.dsHappyFish.feedsRow In drFeeds
            _allFeeds.Add(New LocalFeed(_dsHF, _dsConfig.taFeeds, _dsConfig.taItems, _dsConfig.taFeedSync, _
            _dsConfig.taItemSyncs, dr.feedid, _feedCheckOrSubscriptionInProgress))
        Next
    End Sub

    ''' <summary>
    ''' Writes pending feed changes to the database, then refills the feeds table; if Update throws,
    ''' the error is logged and the self-merge is tried.
    ''' </summary>
    Public Sub UpdateAndFillFeeds()
        Try
            _dsConfig.taFeeds.Update(_dsHF.feeds)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillFeeds")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.feeds.Merge(_dsHF.feeds, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        ' Fill runs whether or not Update succeeded, so the table is reloaded from the database
        ' either way.
        _dsConfig.taFeeds.Fill(_dsHF.feeds)
    End Sub

    ''' <summary>
    ''' Same update-then-fill pattern as UpdateAndFillFeeds, applied to the feed categories table.
    ''' </summary>
    Public Sub UpdateAndFillFeedCategories()
        Try
            _dsConfig.taFeedCats.Update(_dsHF.feedCategories)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillFeedCategories")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.feedCategories.Merge(_dsHF.feedCategories, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taFeedCats.Fill(_dsHF.feedCategories)
    End Sub

    ''' <summary>
    ''' Same pattern for feed groups; the log label names the method so console output shows which
    ''' table failed.
    ''' </summary>
    Public Sub UpdateAndFillFeedGroups()
        Try
            _dsConfig.taFeedGroups.Update(_dsHF.feedGroups)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillFeedGroups")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.feedGroups.Merge(_dsHF.feedGroups, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taFeedGroups.Fill(_dsHF.feedGroups)
    End Sub
    ''' <summary>
    ''' Same pattern for the table that links feeds to groups.
    ''' </summary>
    Public Sub UpdateAndFillFeedGroupMembership()
        Try
            _dsConfig.taFeedGroupMembership.Update(_dsHF.feedGroupMembership)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillFeedGroupMembership")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.feedGroupMembership.Merge(_dsHF.feedGroupMembership, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taFeedGroupMembership.Fill(_dsHF.feedGroupMembership)
    End Sub

    ''' <summary>
    ''' Same pattern for feed synchronization records; this log label differs from the method name,
    ''' lacking its final "s".
    ''' </summary>
    Public Sub UpdateAndFillFeedSyncs()
        Try
            _dsConfig.taFeedSync.Update(_dsHF.feedSynchronizations)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillFeedSync")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.feedSynchronizations.Merge(_dsHF.feedSynchronizations, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taFeedSync.Fill(_dsHF.feedSynchronizations)
    End Sub

    ''' <summary>
    ''' Same pattern for feed items; with many items, the Fill at the end reloads the whole items
    ''' table.
    ''' </summary>
    Public Sub UpdateAndFillItems()
        Try
            _dsConfig.taItems.Update(_dsHF.items)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillItems")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.items.Merge(_dsHF.items, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taItems.Fill(_dsHF.items)
    End Sub

    ''' <summary>
    ''' Same pattern for item categories; its log label is shortened to "UpdateAndFillItemCats".
    ''' </summary>
    Public Sub UpdateAndFillItemCategories()
        Try
            _dsConfig.taItemCats.Update(_dsHF.itemCategories)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillItemCats")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.itemCategories.Merge(_dsHF.itemCategories, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taItemCats.Fill(_dsHF.itemCategories)
    End Sub

    ''' <summary>
    ''' Same pattern for item synchronization records.
    ''' </summary>
    Public Sub UpdateAndFillItemSyncs()
        Try
            _dsConfig.taItemSyncs.Update(_dsHF.itemSynchronizations)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillItemSyncs")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.itemSynchronizations.Merge(_dsHF.itemSynchronizations, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taItemSyncs.Fill(_dsHF.itemSynchronizations)
    End Sub

    ''' <summary>
    ''' Same pattern for devices; NormalStartUp reads this table to decide whether MTP polling is
    ''' needed.
    ''' </summary>
    Public Sub UpdateAndFillDevices()
        Try
            _dsConfig.taDevices.Update(_dsHF.devices)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillDevices")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.devices.Merge(_dsHF.devices, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taDevices.Fill(_dsHF.devices)
    End Sub

    ''' <summary>
    ''' Same pattern for saved searches.
    ''' </summary>
    Public Sub UpdateAndFillSearches()
        Try
            _dsConfig.taSearches.Update(_dsHF.searches)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillSearches")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.searches.Merge(_dsHF.searches, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taSearches.Fill(_dsHF.searches)
    End Sub

    ''' <summary>
    ''' Same pattern for search rules; the Fill at the end reloads rules from the database even
    ''' after a failed Update.
    ''' </summary>
    Public Sub UpdateAndFillSearchRules()
        Try
            _dsConfig.taSearchRules.Update(_dsHF.searchRules)
        Catch ex As Exception
            Console.WriteLine("UpdateAndFillSearchRules")
            Console.WriteLine(ex.ToString)
            Try
                _dsHF.searchRules.Merge(_dsHF.searchRules, True)
            Catch ex2 As Exception
                Console.WriteLine(ex2.ToString)
            End Try
        End Try
        _dsConfig.taSearchRules.Fill(_dsHF.searchRules)
    End Sub

#End Region

End Class
