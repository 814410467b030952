Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tmrFeedCheck = New System.Windows.Forms.Timer(Me.components)
        Me.niSysTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmSysTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmSysTray_ShowHF = New System.Windows.Forms.ToolStripMenuItem
        Me.cmSysTray_ShowLatest = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.cmSysTray_CheckAllFeeds = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmSysTray_Info = New System.Windows.Forms.ToolStripMenuItem
        Me.cmSysTray_FeedDirectory = New System.Windows.Forms.ToolStripMenuItem
        Me.cmSysTray_About = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmSysTray_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.ilSysTrayIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.tsContainer = New System.Windows.Forms.ToolStripContainer
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_FeedInNewTab = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_NewBrowsingTab = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFeed_CloseAllTabs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFile_AddNewFeed = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_CurrentPageAsFeed = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFile_Import = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_SelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_InvertSelection = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AllUnreadItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView_Feeds = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView_Downloads = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView_Sync = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView_OPML = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuView_ShowPanelToolbar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView_ShowCommonToolbar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView_ShowSearchToolbar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_PollForDevices = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_PollForDevicesOnStart = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_KeepDevicesSynced = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptions_RestorePanelLayout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptions_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelp_Directory = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp_Updates = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelp_About = New System.Windows.Forms.ToolStripMenuItem
        Me.tbFeed = New System.Windows.Forms.ToolStrip
        Me.tsbNewBrowsingTab = New System.Windows.Forms.ToolStripButton
        Me.tsbFeeds = New System.Windows.Forms.ToolStripButton
        Me.tsbDownloadTab = New System.Windows.Forms.ToolStripButton
        Me.tsbSynchronization = New System.Windows.Forms.ToolStripButton
        Me.tbCommon = New System.Windows.Forms.ToolStrip
        Me.tsbCheckAllFeeds = New System.Windows.Forms.ToolStripButton
        Me.tsbAddNewFeed = New System.Windows.Forms.ToolStripButton
        Me.tsbAddNewGroup = New System.Windows.Forms.ToolStripButton
        Me.tsbAddNewSearch = New System.Windows.Forms.ToolStripButton
        Me.tbSearchStrip = New System.Windows.Forms.ToolStrip
        Me.cboQuickSearchString = New System.Windows.Forms.ToolStripComboBox
        Me.tsbQuickSearch = New System.Windows.Forms.ToolStripButton
        Me.tsbQuickSearchOptions = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmiQuickSearchTitle = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickSearchDescription = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickSearchAuthor = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickSearchItemCategory = New System.Windows.Forms.ToolStripMenuItem
        Me.EnclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickSearchWithoutEnclosures = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickSearchWithEnclosures = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickSearchWithOrWithoutEnclosures = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickSearchTags = New System.Windows.Forms.ToolStripMenuItem
        Me.sbMain = New System.Windows.Forms.StatusStrip
        Me.lblCancelFeedCheck = New System.Windows.Forms.ToolStripStatusLabel
        Me.sbStatusInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblDownloadingStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblSynchingGIF = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblSyncingDeviceList = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsbCancelDeviceSync = New System.Windows.Forms.ToolStripDropDownButton
        Me.cmNIUpdate = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmNIUpdateGetNew = New System.Windows.Forms.ToolStripMenuItem
        Me.cmNIUpdateDismiss = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrStartup = New System.Windows.Forms.Timer(Me.components)
        Me.ilGeneral = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrStatusMessageReset = New System.Windows.Forms.Timer(Me.components)
        Me.cmSysTray.SuspendLayout()
        Me.tsContainer.ContentPanel.SuspendLayout()
        Me.tsContainer.TopToolStripPanel.SuspendLayout()
        Me.tsContainer.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.tbFeed.SuspendLayout()
        Me.tbCommon.SuspendLayout()
        Me.tbSearchStrip.SuspendLayout()
        Me.sbMain.SuspendLayout()
        Me.cmNIUpdate.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrFeedCheck
        '
        Me.tmrFeedCheck.Interval = 1000
        '
        'niSysTray
        '
        Me.niSysTray.ContextMenuStrip = Me.cmSysTray
        Me.niSysTray.Text = "HappyFish"
        Me.niSysTray.Visible = True
        '
        'cmSysTray
        '
        Me.cmSysTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmSysTray_ShowHF, Me.cmSysTray_ShowLatest, Me.ToolStripSeparator6, Me.cmSysTray_CheckAllFeeds, Me.ToolStripSeparator1, Me.cmSysTray_Info, Me.ToolStripSeparator3, Me.cmSysTray_Exit})
        Me.cmSysTray.Name = "cmSysTray"
        Me.cmSysTray.Size = New System.Drawing.Size(170, 132)
        '
        'cmSysTray_ShowHF
        '
        Me.cmSysTray_ShowHF.Image = CType(resources.GetObject("cmSysTray_ShowHF.Image"), System.Drawing.Image)
        Me.cmSysTray_ShowHF.Name = "cmSysTray_ShowHF"
        Me.cmSysTray_ShowHF.Size = New System.Drawing.Size(169, 22)
        Me.cmSysTray_ShowHF.Text = "Show HappyFish"
        '
        'cmSysTray_ShowLatest
        '
        Me.cmSysTray_ShowLatest.Image = CType(resources.GetObject("cmSysTray_ShowLatest.Image"), System.Drawing.Image)
        Me.cmSysTray_ShowLatest.Name = "cmSysTray_ShowLatest"
        Me.cmSysTray_ShowLatest.Size = New System.Drawing.Size(169, 22)
        Me.cmSysTray_ShowLatest.Text = "Show Latest Items"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(166, 6)
        '
        'cmSysTray_CheckAllFeeds
        '
        Me.cmSysTray_CheckAllFeeds.Image = CType(resources.GetObject("cmSysTray_CheckAllFeeds.Image"), System.Drawing.Image)
        Me.cmSysTray_CheckAllFeeds.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmSysTray_CheckAllFeeds.Name = "cmSysTray_CheckAllFeeds"
        Me.cmSysTray_CheckAllFeeds.Size = New System.Drawing.Size(169, 22)
        Me.cmSysTray_CheckAllFeeds.Text = "Check All Feeds"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'cmSysTray_Info
        '
        Me.cmSysTray_Info.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmSysTray_FeedDirectory, Me.cmSysTray_About})
        Me.cmSysTray_Info.Image = CType(resources.GetObject("cmSysTray_Info.Image"), System.Drawing.Image)
        Me.cmSysTray_Info.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmSysTray_Info.Name = "cmSysTray_Info"
        Me.cmSysTray_Info.Size = New System.Drawing.Size(169, 22)
        Me.cmSysTray_Info.Text = "Info"
        '
        'cmSysTray_FeedDirectory
        '
        Me.cmSysTray_FeedDirectory.Image = CType(resources.GetObject("cmSysTray_FeedDirectory.Image"), System.Drawing.Image)
        Me.cmSysTray_FeedDirectory.Name = "cmSysTray_FeedDirectory"
        Me.cmSysTray_FeedDirectory.Size = New System.Drawing.Size(150, 22)
        Me.cmSysTray_FeedDirectory.Text = "Feed Directory"
        '
        'cmSysTray_About
        '
        Me.cmSysTray_About.Name = "cmSysTray_About"
        Me.cmSysTray_About.Size = New System.Drawing.Size(150, 22)
        Me.cmSysTray_About.Text = "About"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(166, 6)
        '
        'cmSysTray_Exit
        '
        Me.cmSysTray_Exit.Name = "cmSysTray_Exit"
        Me.cmSysTray_Exit.Size = New System.Drawing.Size(169, 22)
        Me.cmSysTray_Exit.Text = "Exit"
        '
        'ilSysTrayIcons
        '
        Me.ilSysTrayIcons.ImageStream = CType(resources.GetObject("ilSysTrayIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSysTrayIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSysTrayIcons.Images.SetKeyName(0, "stDefault.ico")
        Me.ilSysTrayIcons.Images.SetKeyName(1, "stDownload.ico")
        Me.ilSysTrayIcons.Images.SetKeyName(2, "stNew.ico")
        Me.ilSysTrayIcons.Images.SetKeyName(3, "stAlert.ico")
        Me.ilSysTrayIcons.Images.SetKeyName(4, "stAway.ico")
        Me.ilSysTrayIcons.Images.SetKeyName(5, "stDisconnected.ico")
        Me.ilSysTrayIcons.Images.SetKeyName(6, "stNewVersion.ico")
        '
        'tsContainer
        '
        '
        'tsContainer.ContentPanel
        '
        Me.tsContainer.BottomToolStripPanelVisible = False
        Me.tsContainer.ContentPanel.Controls.Add(Me.pnlMain)
        Me.tsContainer.ContentPanel.Size = New System.Drawing.Size(592, 345)
        Me.tsContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsContainer.LeftToolStripPanelVisible = False
        Me.tsContainer.Location = New System.Drawing.Point(0, 0)
        Me.tsContainer.Name = "tsContainer"
        Me.tsContainer.RightToolStripPanelVisible = False
        Me.tsContainer.Size = New System.Drawing.Size(592, 394)
        Me.tsContainer.TabIndex = 1
        Me.tsContainer.Text = "ToolStripContainer1"
        '
        'tsContainer.TopToolStripPanel
        '
        Me.tsContainer.TopToolStripPanel.Controls.Add(Me.mnuMain)
        Me.tsContainer.TopToolStripPanel.Controls.Add(Me.tbFeed)
        Me.tsContainer.TopToolStripPanel.Controls.Add(Me.tbCommon)
        Me.tsContainer.TopToolStripPanel.Controls.Add(Me.tbSearchStrip)
        '
        'pnlMain
        '
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(592, 345)
        Me.pnlMain.TabIndex = 0
        '
        'mnuMain
        '
        Me.mnuMain.AutoSize = False
        Me.mnuMain.Dock = System.Windows.Forms.DockStyle.None
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuOptions, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(592, 24)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_FeedInNewTab, Me.mnuFile_NewBrowsingTab, Me.ToolStripSeparator11, Me.mnuFeed_CloseAllTabs, Me.ToolStripSeparator12, Me.mnuFile_AddNewFeed, Me.mnuFile_CurrentPageAsFeed, Me.ToolStripSeparator7, Me.mnuFile_Import, Me.mnuFile_Export, Me.ToolStripSeparator8, Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_FeedInNewTab
        '
        Me.mnuFile_FeedInNewTab.Image = CType(resources.GetObject("mnuFile_FeedInNewTab.Image"), System.Drawing.Image)
        Me.mnuFile_FeedInNewTab.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFile_FeedInNewTab.Name = "mnuFile_FeedInNewTab"
        Me.mnuFile_FeedInNewTab.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuFile_FeedInNewTab.Size = New System.Drawing.Size(287, 22)
        Me.mnuFile_FeedInNewTab.Text = "&View Feed In New Tab"
        '
        'mnuFile_NewBrowsingTab
        '
        Me.mnuFile_NewBrowsingTab.Image = CType(resources.GetObject("mnuFile_NewBrowsingTab.Image"), System.Drawing.Image)
        Me.mnuFile_NewBrowsingTab.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFile_NewBrowsingTab.Name = "mnuFile_NewBrowsingTab"
        Me.mnuFile_NewBrowsingTab.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuFile_NewBrowsingTab.Size = New System.Drawing.Size(287, 22)
        Me.mnuFile_NewBrowsingTab.Text = "New &Browsing Tab"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(284, 6)
        '
        'mnuFeed_CloseAllTabs
        '
        Me.mnuFeed_CloseAllTabs.Image = CType(resources.GetObject("mnuFeed_CloseAllTabs.Image"), System.Drawing.Image)
        Me.mnuFeed_CloseAllTabs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFeed_CloseAllTabs.Name = "mnuFeed_CloseAllTabs"
        Me.mnuFeed_CloseAllTabs.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuFeed_CloseAllTabs.Size = New System.Drawing.Size(287, 22)
        Me.mnuFeed_CloseAllTabs.Text = "&Close All Feed Tabs"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(284, 6)
        '
        'mnuFile_AddNewFeed
        '
        Me.mnuFile_AddNewFeed.Image = CType(resources.GetObject("mnuFile_AddNewFeed.Image"), System.Drawing.Image)
        Me.mnuFile_AddNewFeed.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFile_AddNewFeed.Name = "mnuFile_AddNewFeed"
        Me.mnuFile_AddNewFeed.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFile_AddNewFeed.Size = New System.Drawing.Size(287, 22)
        Me.mnuFile_AddNewFeed.Text = "Add &New Feed..."
        '
        'mnuFile_CurrentPageAsFeed
        '
        Me.mnuFile_CurrentPageAsFeed.Name = "mnuFile_CurrentPageAsFeed"
        Me.mnuFile_CurrentPageAsFeed.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFile_CurrentPageAsFeed.Size = New System.Drawing.Size(287, 22)
        Me.mnuFile_CurrentPageAsFeed.Text = "&Add Current Page As Feed"
        Me.mnuFile_CurrentPageAsFeed.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(284, 6)
        '
        'mnuFile_Import
        '
        Me.mnuFile_Import.Name = "mnuFile_Import"
        Me.mnuFile_Import.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuFile_Import.Size = New System.Drawing.Size(287, 22)
        Me.mnuFile_Import.Text = "&Import From OPML..."
        '
        'mnuFile_Export
        '
        Me.mnuFile_Export.Name = "mnuFile_Export"
        Me.mnuFile_Export.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuFile_Export.Size = New System.Drawing.Size(287, 22)
        Me.mnuFile_Export.Text = "&Export To OPML..."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(284, 6)
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuFile_Exit.Size = New System.Drawing.Size(287, 22)
        Me.mnuFile_Exit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEdit_SelectAll, Me.mnuEdit_InvertSelection, Me.ToolStripSeparator2, Me.mnuEdit_Search, Me.ToolStripMenuItem1})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEdit_SelectAll
        '
        Me.mnuEdit_SelectAll.Image = CType(resources.GetObject("mnuEdit_SelectAll.Image"), System.Drawing.Image)
        Me.mnuEdit_SelectAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuEdit_SelectAll.Name = "mnuEdit_SelectAll"
        Me.mnuEdit_SelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuEdit_SelectAll.Size = New System.Drawing.Size(229, 22)
        Me.mnuEdit_SelectAll.Text = "Select &All"
        '
        'mnuEdit_InvertSelection
        '
        Me.mnuEdit_InvertSelection.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuEdit_InvertSelection.Name = "mnuEdit_InvertSelection"
        Me.mnuEdit_InvertSelection.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuEdit_InvertSelection.Size = New System.Drawing.Size(229, 22)
        Me.mnuEdit_InvertSelection.Text = "&Invert Selection"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(226, 6)
        '
        'mnuEdit_Search
        '
        Me.mnuEdit_Search.Image = CType(resources.GetObject("mnuEdit_Search.Image"), System.Drawing.Image)
        Me.mnuEdit_Search.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuEdit_Search.Name = "mnuEdit_Search"
        Me.mnuEdit_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuEdit_Search.Size = New System.Drawing.Size(229, 22)
        Me.mnuEdit_Search.Text = "Advanced &Search"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllUnreadItemsToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem1.Text = "&Quick Searches"
        '
        'AllUnreadItemsToolStripMenuItem
        '
        Me.AllUnreadItemsToolStripMenuItem.Name = "AllUnreadItemsToolStripMenuItem"
        Me.AllUnreadItemsToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AllUnreadItemsToolStripMenuItem.Text = "All Unread Items   &1"
        '
        'mnuView
        '
        Me.mnuView.CheckOnClick = True
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuView_Feeds, Me.mnuView_Downloads, Me.mnuView_Sync, Me.mnuView_OPML, Me.ToolStripSeparator13, Me.mnuView_ShowPanelToolbar, Me.mnuView_ShowCommonToolbar, Me.mnuView_ShowSearchToolbar})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuView_Feeds
        '
        Me.mnuView_Feeds.Image = CType(resources.GetObject("mnuView_Feeds.Image"), System.Drawing.Image)
        Me.mnuView_Feeds.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuView_Feeds.Name = "mnuView_Feeds"
        Me.mnuView_Feeds.Size = New System.Drawing.Size(197, 22)
        Me.mnuView_Feeds.Text = "Feeds"
        '
        'mnuView_Downloads
        '
        Me.mnuView_Downloads.Image = CType(resources.GetObject("mnuView_Downloads.Image"), System.Drawing.Image)
        Me.mnuView_Downloads.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuView_Downloads.Name = "mnuView_Downloads"
        Me.mnuView_Downloads.Size = New System.Drawing.Size(197, 22)
        Me.mnuView_Downloads.Text = "Downloads"
        '
        'mnuView_Sync
        '
        Me.mnuView_Sync.Image = CType(resources.GetObject("mnuView_Sync.Image"), System.Drawing.Image)
        Me.mnuView_Sync.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuView_Sync.Name = "mnuView_Sync"
        Me.mnuView_Sync.Size = New System.Drawing.Size(197, 22)
        Me.mnuView_Sync.Text = "Device Synchronization"
        '
        'mnuView_OPML
        '
        Me.mnuView_OPML.Name = "mnuView_OPML"
        Me.mnuView_OPML.Size = New System.Drawing.Size(197, 22)
        Me.mnuView_OPML.Text = "&OPML Viewer"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(194, 6)
        '
        'mnuView_ShowPanelToolbar
        '
        Me.mnuView_ShowPanelToolbar.CheckOnClick = True
        Me.mnuView_ShowPanelToolbar.Name = "mnuView_ShowPanelToolbar"
        Me.mnuView_ShowPanelToolbar.Size = New System.Drawing.Size(197, 22)
        Me.mnuView_ShowPanelToolbar.Text = "Panels Toolbar"
        '
        'mnuView_ShowCommonToolbar
        '
        Me.mnuView_ShowCommonToolbar.CheckOnClick = True
        Me.mnuView_ShowCommonToolbar.Name = "mnuView_ShowCommonToolbar"
        Me.mnuView_ShowCommonToolbar.Size = New System.Drawing.Size(197, 22)
        Me.mnuView_ShowCommonToolbar.Text = "Common Toolbar"
        '
        'mnuView_ShowSearchToolbar
        '
        Me.mnuView_ShowSearchToolbar.CheckOnClick = True
        Me.mnuView_ShowSearchToolbar.Name = "mnuView_ShowSearchToolbar"
        Me.mnuView_ShowSearchToolbar.Size = New System.Drawing.Size(197, 22)
        Me.mnuView_ShowSearchToolbar.Text = "Search Toolbar"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_PollForDevices, Me.mnuOptions_PollForDevicesOnStart, Me.mnuOptions_KeepDevicesSynced, Me.ToolStripSeparator10, Me.mnuOptions_RestorePanelLayout, Me.ToolStripSeparator4, Me.mnuOptions_Settings})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptions_PollForDevices
        '
        Me.mnuOptions_PollForDevices.Name = "mnuOptions_PollForDevices"
        Me.mnuOptions_PollForDevices.Size = New System.Drawing.Size(235, 22)
        Me.mnuOptions_PollForDevices.Text = "&Look For Devices"
        '
        'mnuOptions_PollForDevicesOnStart
        '
        Me.mnuOptions_PollForDevicesOnStart.CheckOnClick = True
        Me.mnuOptions_PollForDevicesOnStart.Name = "mnuOptions_PollForDevicesOnStart"
        Me.mnuOptions_PollForDevicesOnStart.Size = New System.Drawing.Size(235, 22)
        Me.mnuOptions_PollForDevicesOnStart.Text = "Look For Devices &On Startup"
        '
        'mnuOptions_KeepDevicesSynced
        '
        Me.mnuOptions_KeepDevicesSynced.CheckOnClick = True
        Me.mnuOptions_KeepDevicesSynced.Name = "mnuOptions_KeepDevicesSynced"
        Me.mnuOptions_KeepDevicesSynced.Size = New System.Drawing.Size(235, 22)
        Me.mnuOptions_KeepDevicesSynced.Text = "&Keep Attached Devices Synced"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(232, 6)
        '
        'mnuOptions_RestorePanelLayout
        '
        Me.mnuOptions_RestorePanelLayout.Image = CType(resources.GetObject("mnuOptions_RestorePanelLayout.Image"), System.Drawing.Image)
        Me.mnuOptions_RestorePanelLayout.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuOptions_RestorePanelLayout.Name = "mnuOptions_RestorePanelLayout"
        Me.mnuOptions_RestorePanelLayout.Size = New System.Drawing.Size(235, 22)
        Me.mnuOptions_RestorePanelLayout.Text = "Restore Default Panel Layout"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(232, 6)
        '
        'mnuOptions_Settings
        '
        Me.mnuOptions_Settings.Image = CType(resources.GetObject("mnuOptions_Settings.Image"), System.Drawing.Image)
        Me.mnuOptions_Settings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuOptions_Settings.Name = "mnuOptions_Settings"
        Me.mnuOptions_Settings.Size = New System.Drawing.Size(235, 22)
        Me.mnuOptions_Settings.Text = "&Settings..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_Help, Me.ToolStripSeparator5, Me.mnuHelp_Directory, Me.mnuHelp_Updates, Me.ToolStripSeparator9, Me.mnuHelp_About})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelp_Help
        '
        Me.mnuHelp_Help.Image = CType(resources.GetObject("mnuHelp_Help.Image"), System.Drawing.Image)
        Me.mnuHelp_Help.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuHelp_Help.Name = "mnuHelp_Help"
        Me.mnuHelp_Help.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelp_Help.Size = New System.Drawing.Size(188, 22)
        Me.mnuHelp_Help.Text = "&HappyFish Help"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(185, 6)
        '
        'mnuHelp_Directory
        '
        Me.mnuHelp_Directory.Image = CType(resources.GetObject("mnuHelp_Directory.Image"), System.Drawing.Image)
        Me.mnuHelp_Directory.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuHelp_Directory.Name = "mnuHelp_Directory"
        Me.mnuHelp_Directory.Size = New System.Drawing.Size(188, 22)
        Me.mnuHelp_Directory.Text = "&Online Feed Directory"
        '
        'mnuHelp_Updates
        '
        Me.mnuHelp_Updates.Image = CType(resources.GetObject("mnuHelp_Updates.Image"), System.Drawing.Image)
        Me.mnuHelp_Updates.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuHelp_Updates.Name = "mnuHelp_Updates"
        Me.mnuHelp_Updates.Size = New System.Drawing.Size(188, 22)
        Me.mnuHelp_Updates.Text = "&Check For Updates..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(185, 6)
        '
        'mnuHelp_About
        '
        Me.mnuHelp_About.Image = CType(resources.GetObject("mnuHelp_About.Image"), System.Drawing.Image)
        Me.mnuHelp_About.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuHelp_About.Name = "mnuHelp_About"
        Me.mnuHelp_About.Size = New System.Drawing.Size(188, 22)
        Me.mnuHelp_About.Text = "&About"
        '
        'tbFeed
        '
        Me.tbFeed.Dock = System.Windows.Forms.DockStyle.None
        Me.tbFeed.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewBrowsingTab, Me.tsbFeeds, Me.tsbDownloadTab, Me.tsbSynchronization})
        Me.tbFeed.Location = New System.Drawing.Point(3, 24)
        Me.tbFeed.Name = "tbFeed"
        Me.tbFeed.Size = New System.Drawing.Size(104, 25)
        Me.tbFeed.TabIndex = 1
        '
        'tsbNewBrowsingTab
        '
        Me.tsbNewBrowsingTab.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNewBrowsingTab.Image = CType(resources.GetObject("tsbNewBrowsingTab.Image"), System.Drawing.Image)
        Me.tsbNewBrowsingTab.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNewBrowsingTab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewBrowsingTab.Name = "tsbNewBrowsingTab"
        Me.tsbNewBrowsingTab.Size = New System.Drawing.Size(23, 22)
        Me.tsbNewBrowsingTab.Text = "New Browsing Tab"
        '
        'tsbFeeds
        '
        Me.tsbFeeds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFeeds.Image = CType(resources.GetObject("tsbFeeds.Image"), System.Drawing.Image)
        Me.tsbFeeds.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFeeds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFeeds.Name = "tsbFeeds"
        Me.tsbFeeds.Size = New System.Drawing.Size(23, 22)
        Me.tsbFeeds.Text = "Feeds"
        '
        'tsbDownloadTab
        '
        Me.tsbDownloadTab.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDownloadTab.Image = CType(resources.GetObject("tsbDownloadTab.Image"), System.Drawing.Image)
        Me.tsbDownloadTab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDownloadTab.Name = "tsbDownloadTab"
        Me.tsbDownloadTab.Size = New System.Drawing.Size(23, 22)
        Me.tsbDownloadTab.Text = "Downloads"
        '
        'tsbSynchronization
        '
        Me.tsbSynchronization.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSynchronization.Image = CType(resources.GetObject("tsbSynchronization.Image"), System.Drawing.Image)
        Me.tsbSynchronization.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSynchronization.Name = "tsbSynchronization"
        Me.tsbSynchronization.Size = New System.Drawing.Size(23, 22)
        Me.tsbSynchronization.Text = "Device Sync"
        '
        'tbCommon
        '
        Me.tbCommon.Dock = System.Windows.Forms.DockStyle.None
        Me.tbCommon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCheckAllFeeds, Me.tsbAddNewFeed, Me.tsbAddNewGroup, Me.tsbAddNewSearch})
        Me.tbCommon.Location = New System.Drawing.Point(107, 24)
        Me.tbCommon.Name = "tbCommon"
        Me.tbCommon.Size = New System.Drawing.Size(104, 25)
        Me.tbCommon.TabIndex = 3
        '
        'tsbCheckAllFeeds
        '
        Me.tsbCheckAllFeeds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCheckAllFeeds.Image = CType(resources.GetObject("tsbCheckAllFeeds.Image"), System.Drawing.Image)
        Me.tsbCheckAllFeeds.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCheckAllFeeds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCheckAllFeeds.Name = "tsbCheckAllFeeds"
        Me.tsbCheckAllFeeds.Size = New System.Drawing.Size(23, 22)
        Me.tsbCheckAllFeeds.Text = "Check All Feeds"
        '
        'tsbAddNewFeed
        '
        Me.tsbAddNewFeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddNewFeed.Image = CType(resources.GetObject("tsbAddNewFeed.Image"), System.Drawing.Image)
        Me.tsbAddNewFeed.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAddNewFeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddNewFeed.Name = "tsbAddNewFeed"
        Me.tsbAddNewFeed.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddNewFeed.Text = "New Feed"
        Me.tsbAddNewFeed.ToolTipText = "Add New Feed"
        '
        'tsbAddNewGroup
        '
        Me.tsbAddNewGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddNewGroup.Image = CType(resources.GetObject("tsbAddNewGroup.Image"), System.Drawing.Image)
        Me.tsbAddNewGroup.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAddNewGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddNewGroup.Name = "tsbAddNewGroup"
        Me.tsbAddNewGroup.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddNewGroup.Text = "New Group"
        Me.tsbAddNewGroup.ToolTipText = "Add New Group"
        '
        'tsbAddNewSearch
        '
        Me.tsbAddNewSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddNewSearch.Image = CType(resources.GetObject("tsbAddNewSearch.Image"), System.Drawing.Image)
        Me.tsbAddNewSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAddNewSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddNewSearch.Name = "tsbAddNewSearch"
        Me.tsbAddNewSearch.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddNewSearch.Text = "New Search"
        Me.tsbAddNewSearch.ToolTipText = "Add New Saved Search"
        '
        'tbSearchStrip
        '
        Me.tbSearchStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.tbSearchStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboQuickSearchString, Me.tsbQuickSearch, Me.tsbQuickSearchOptions})
        Me.tbSearchStrip.Location = New System.Drawing.Point(213, 24)
        Me.tbSearchStrip.Name = "tbSearchStrip"
        Me.tbSearchStrip.Size = New System.Drawing.Size(307, 25)
        Me.tbSearchStrip.TabIndex = 2
        '
        'cboQuickSearchString
        '
        Me.cboQuickSearchString.MaxDropDownItems = 5
        Me.cboQuickSearchString.Name = "cboQuickSearchString"
        Me.cboQuickSearchString.Size = New System.Drawing.Size(150, 25)
        '
        'tsbQuickSearch
        '
        Me.tsbQuickSearch.Image = CType(resources.GetObject("tsbQuickSearch.Image"), System.Drawing.Image)
        Me.tsbQuickSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbQuickSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuickSearch.Name = "tsbQuickSearch"
        Me.tsbQuickSearch.Size = New System.Drawing.Size(62, 22)
        Me.tsbQuickSearch.Text = "Search"
        '
        'tsbQuickSearchOptions
        '
        Me.tsbQuickSearchOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQuickSearchTitle, Me.tsmiQuickSearchDescription, Me.tsmiQuickSearchAuthor, Me.tsmiQuickSearchItemCategory, Me.EnclosureToolStripMenuItem, Me.tsmiQuickSearchTags})
        Me.tsbQuickSearchOptions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbQuickSearchOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuickSearchOptions.Name = "tsbQuickSearchOptions"
        Me.tsbQuickSearchOptions.Size = New System.Drawing.Size(50, 22)
        Me.tsbQuickSearchOptions.Text = "Using"
        '
        'tsmiQuickSearchTitle
        '
        Me.tsmiQuickSearchTitle.CheckOnClick = True
        Me.tsmiQuickSearchTitle.Name = "tsmiQuickSearchTitle"
        Me.tsmiQuickSearchTitle.Size = New System.Drawing.Size(149, 22)
        Me.tsmiQuickSearchTitle.Text = "Title"
        '
        'tsmiQuickSearchDescription
        '
        Me.tsmiQuickSearchDescription.CheckOnClick = True
        Me.tsmiQuickSearchDescription.Name = "tsmiQuickSearchDescription"
        Me.tsmiQuickSearchDescription.Size = New System.Drawing.Size(149, 22)
        Me.tsmiQuickSearchDescription.Text = "Description"
        '
        'tsmiQuickSearchAuthor
        '
        Me.tsmiQuickSearchAuthor.CheckOnClick = True
        Me.tsmiQuickSearchAuthor.Name = "tsmiQuickSearchAuthor"
        Me.tsmiQuickSearchAuthor.Size = New System.Drawing.Size(149, 22)
        Me.tsmiQuickSearchAuthor.Text = "Author"
        '
        'tsmiQuickSearchItemCategory
        '
        Me.tsmiQuickSearchItemCategory.CheckOnClick = True
        Me.tsmiQuickSearchItemCategory.Name = "tsmiQuickSearchItemCategory"
        Me.tsmiQuickSearchItemCategory.Size = New System.Drawing.Size(149, 22)
        Me.tsmiQuickSearchItemCategory.Text = "Item Category"
        '
        'EnclosureToolStripMenuItem
        '
        Me.EnclosureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQuickSearchWithoutEnclosures, Me.tsmiQuickSearchWithEnclosures, Me.tsmiQuickSearchWithOrWithoutEnclosures})
        Me.EnclosureToolStripMenuItem.Name = "EnclosureToolStripMenuItem"
        Me.EnclosureToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.EnclosureToolStripMenuItem.Text = "Enclosure"
        '
        'tsmiQuickSearchWithoutEnclosures
        '
        Me.tsmiQuickSearchWithoutEnclosures.Name = "tsmiQuickSearchWithoutEnclosures"
        Me.tsmiQuickSearchWithoutEnclosures.Size = New System.Drawing.Size(176, 22)
        Me.tsmiQuickSearchWithoutEnclosures.Text = "Without Enclosures"
        '
        'tsmiQuickSearchWithEnclosures
        '
        Me.tsmiQuickSearchWithEnclosures.Name = "tsmiQuickSearchWithEnclosures"
        Me.tsmiQuickSearchWithEnclosures.Size = New System.Drawing.Size(176, 22)
        Me.tsmiQuickSearchWithEnclosures.Text = "With Enclosures"
        '
        'tsmiQuickSearchWithOrWithoutEnclosures
        '
        Me.tsmiQuickSearchWithOrWithoutEnclosures.Name = "tsmiQuickSearchWithOrWithoutEnclosures"
        Me.tsmiQuickSearchWithOrWithoutEnclosures.Size = New System.Drawing.Size(176, 22)
        Me.tsmiQuickSearchWithOrWithoutEnclosures.Text = "Both"
        '
        'tsmiQuickSearchTags
        '
        Me.tsmiQuickSearchTags.CheckOnClick = True
        Me.tsmiQuickSearchTags.Name = "tsmiQuickSearchTags"
        Me.tsmiQuickSearchTags.Size = New System.Drawing.Size(149, 22)
        Me.tsmiQuickSearchTags.Text = "Tags"
        Me.tsmiQuickSearchTags.Visible = False
        '
        'sbMain
        '
        Me.sbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCancelFeedCheck, Me.sbStatusInfo, Me.lblDownloadingStatus, Me.lblSynchingGIF, Me.lblSyncingDeviceList, Me.tsbCancelDeviceSync})
        Me.sbMain.Location = New System.Drawing.Point(0, 394)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Size = New System.Drawing.Size(592, 22)
        Me.sbMain.TabIndex = 2
        '
        'lblCancelFeedCheck
        '
        Me.lblCancelFeedCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.lblCancelFeedCheck.Image = CType(resources.GetObject("lblCancelFeedCheck.Image"), System.Drawing.Image)
        Me.lblCancelFeedCheck.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblCancelFeedCheck.Name = "lblCancelFeedCheck"
        Me.lblCancelFeedCheck.Size = New System.Drawing.Size(16, 17)
        Me.lblCancelFeedCheck.Text = "ToolStripStatusLabel1"
        Me.lblCancelFeedCheck.Visible = False
        '
        'sbStatusInfo
        '
        Me.sbStatusInfo.Name = "sbStatusInfo"
        Me.sbStatusInfo.Size = New System.Drawing.Size(577, 17)
        Me.sbStatusInfo.Spring = True
        Me.sbStatusInfo.Text = "Ready"
        Me.sbStatusInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDownloadingStatus
        '
        Me.lblDownloadingStatus.Image = CType(resources.GetObject("lblDownloadingStatus.Image"), System.Drawing.Image)
        Me.lblDownloadingStatus.Name = "lblDownloadingStatus"
        Me.lblDownloadingStatus.Size = New System.Drawing.Size(103, 17)
        Me.lblDownloadingStatus.Text = "Downloading..."
        Me.lblDownloadingStatus.Visible = False
        '
        'lblSynchingGIF
        '
        Me.lblSynchingGIF.Image = CType(resources.GetObject("lblSynchingGIF.Image"), System.Drawing.Image)
        Me.lblSynchingGIF.Name = "lblSynchingGIF"
        Me.lblSynchingGIF.Size = New System.Drawing.Size(98, 17)
        Me.lblSynchingGIF.Text = "Synchronizing"
        Me.lblSynchingGIF.Visible = False
        '
        'lblSyncingDeviceList
        '
        Me.lblSyncingDeviceList.Name = "lblSyncingDeviceList"
        Me.lblSyncingDeviceList.Size = New System.Drawing.Size(0, 17)
        Me.lblSyncingDeviceList.Visible = False
        '
        'tsbCancelDeviceSync
        '
        Me.tsbCancelDeviceSync.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCancelDeviceSync.Image = CType(resources.GetObject("tsbCancelDeviceSync.Image"), System.Drawing.Image)
        Me.tsbCancelDeviceSync.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelDeviceSync.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelDeviceSync.Name = "tsbCancelDeviceSync"
        Me.tsbCancelDeviceSync.Size = New System.Drawing.Size(29, 20)
        Me.tsbCancelDeviceSync.ToolTipText = "Cancel Device Synchronization"
        Me.tsbCancelDeviceSync.Visible = False
        '
        'cmNIUpdate
        '
        Me.cmNIUpdate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmNIUpdateGetNew, Me.cmNIUpdateDismiss})
        Me.cmNIUpdate.Name = "cmNIUpdate"
        Me.cmNIUpdate.Size = New System.Drawing.Size(171, 48)
        '
        'cmNIUpdateGetNew
        '
        Me.cmNIUpdateGetNew.Name = "cmNIUpdateGetNew"
        Me.cmNIUpdateGetNew.Size = New System.Drawing.Size(170, 22)
        Me.cmNIUpdateGetNew.Text = "Get New Version..."
        '
        'cmNIUpdateDismiss
        '
        Me.cmNIUpdateDismiss.Name = "cmNIUpdateDismiss"
        Me.cmNIUpdateDismiss.Size = New System.Drawing.Size(170, 22)
        Me.cmNIUpdateDismiss.Text = "Dismiss"
        '
        'tmrStartup
        '
        Me.tmrStartup.Enabled = True
        Me.tmrStartup.Interval = 300000
        '
        'ilGeneral
        '
        Me.ilGeneral.ImageStream = CType(resources.GetObject("ilGeneral.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilGeneral.TransparentColor = System.Drawing.Color.Transparent
        Me.ilGeneral.Images.SetKeyName(0, "working.gif")
        '
        'tmrStatusMessageReset
        '
        Me.tmrStatusMessageReset.Interval = 15000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 416)
        Me.Controls.Add(Me.tsContainer)
        Me.Controls.Add(Me.sbMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 450)
        Me.Name = "frmMain"
        Me.Text = "HappyFish"
        Me.cmSysTray.ResumeLayout(False)
        Me.tsContainer.ContentPanel.ResumeLayout(False)
        Me.tsContainer.TopToolStripPanel.ResumeLayout(False)
        Me.tsContainer.TopToolStripPanel.PerformLayout()
        Me.tsContainer.ResumeLayout(False)
        Me.tsContainer.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tbFeed.ResumeLayout(False)
        Me.tbFeed.PerformLayout()
        Me.tbCommon.ResumeLayout(False)
        Me.tbCommon.PerformLayout()
        Me.tbSearchStrip.ResumeLayout(False)
        Me.tbSearchStrip.PerformLayout()
        Me.sbMain.ResumeLayout(False)
        Me.sbMain.PerformLayout()
        Me.cmNIUpdate.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
