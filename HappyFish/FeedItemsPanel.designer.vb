Partial Class FeedItemsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FeedItemsPanel))
        Me.scFeedItemsAndBrowser = New System.Windows.Forms.SplitContainer
        Me.lblWarnEmptyView = New System.Windows.Forms.Label
        Me.cmFeedItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiGetCheckedEnclosures = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteCheckedItems = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMarkSelectedRead = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMarkSelectedUnread = New System.Windows.Forms.ToolStripMenuItem
        Me.sepMulitSelect = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiOpenEnclosure = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGetEnclosure = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMarkItemUnread = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOpenContainingFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiInvertSelection = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiMarkAllRead = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMarkAllUnread = New System.Windows.Forms.ToolStripMenuItem
        Me.lvFeedItems = New System.Windows.Forms.ListView
        Me.ilFeedItemsIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.wbBrowser = New System.Windows.Forms.WebBrowser
        Me.tbBrowser = New System.Windows.Forms.ToolStrip
        Me.tsbNavBack = New System.Windows.Forms.ToolStripButton
        Me.tsbNavForward = New System.Windows.Forms.ToolStripButton
        Me.tsbNavStop = New System.Windows.Forms.ToolStripButton
        Me.tsbNavReload = New System.Windows.Forms.ToolStripButton
        Me.tsbNavHome = New System.Windows.Forms.ToolStripButton
        Me.txtURL = New System.Windows.Forms.ToolStripTextBox
        Me.tsbNavGo = New System.Windows.Forms.ToolStripButton
        Me.tsbCurrentPageAsFeed = New System.Windows.Forms.ToolStripButton
        Me.sbStatusBar = New System.Windows.Forms.StatusStrip
        Me.sbStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.btnAutoDiscoverRSS = New System.Windows.Forms.ToolStripDropDownButton
        Me.sbProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.tsFeedItems = New System.Windows.Forms.ToolStrip
        Me.btnShowBrowser = New System.Windows.Forms.ToolStripButton
        Me.btnShowItemsAndBrowser = New System.Windows.Forms.ToolStripButton
        Me.btnShowItems = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnShowEnclosures = New System.Windows.Forms.ToolStripButton
        Me.btnShowNewsAndEnclosures = New System.Windows.Forms.ToolStripButton
        Me.btnShowNews = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnHideReadItems = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmiColPubDate = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiColFileSize = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiColDateAquired = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiColComments = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiColFeedName = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiColAuthor = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiColCategories = New System.Windows.Forms.ToolStripMenuItem
        Me.cmTab = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmTab_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.cmTab_CloseAllButThis = New System.Windows.Forms.ToolStripMenuItem
        Me.cmTab_CloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.scFeedItemsAndBrowser.Panel1.SuspendLayout()
        Me.scFeedItemsAndBrowser.Panel2.SuspendLayout()
        Me.scFeedItemsAndBrowser.SuspendLayout()
        Me.cmFeedItems.SuspendLayout()
        Me.tbBrowser.SuspendLayout()
        Me.sbStatusBar.SuspendLayout()
        Me.tsFeedItems.SuspendLayout()
        Me.cmTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'scFeedItemsAndBrowser
        '
        Me.scFeedItemsAndBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFeedItemsAndBrowser.Location = New System.Drawing.Point(0, 25)
        Me.scFeedItemsAndBrowser.Name = "scFeedItemsAndBrowser"
        Me.scFeedItemsAndBrowser.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scFeedItemsAndBrowser.Panel1
        '
        Me.scFeedItemsAndBrowser.Panel1.Controls.Add(Me.lblWarnEmptyView)
        Me.scFeedItemsAndBrowser.Panel1.Controls.Add(Me.lvFeedItems)
        '
        'scFeedItemsAndBrowser.Panel2
        '
        Me.scFeedItemsAndBrowser.Panel2.Controls.Add(Me.wbBrowser)
        Me.scFeedItemsAndBrowser.Panel2.Controls.Add(Me.tbBrowser)
        Me.scFeedItemsAndBrowser.Size = New System.Drawing.Size(539, 369)
        Me.scFeedItemsAndBrowser.SplitterDistance = 130
        Me.scFeedItemsAndBrowser.TabIndex = 0
        '
        'lblWarnEmptyView
        '
        Me.lblWarnEmptyView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWarnEmptyView.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblWarnEmptyView.ContextMenuStrip = Me.cmFeedItems
        Me.lblWarnEmptyView.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarnEmptyView.ForeColor = System.Drawing.Color.Silver
        Me.lblWarnEmptyView.Location = New System.Drawing.Point(12, 26)
        Me.lblWarnEmptyView.Name = "lblWarnEmptyView"
        Me.lblWarnEmptyView.Size = New System.Drawing.Size(503, 73)
        Me.lblWarnEmptyView.TabIndex = 1
        Me.lblWarnEmptyView.Text = "No Items From This Feed Match Library View Settings"
        Me.lblWarnEmptyView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWarnEmptyView.Visible = False
        '
        'cmFeedItems
        '
        Me.cmFeedItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiGetCheckedEnclosures, Me.tsmiDeleteCheckedItems, Me.tsmiMarkSelectedRead, Me.tsmiMarkSelectedUnread, Me.sepMulitSelect, Me.tsmiOpenEnclosure, Me.tsmiGetEnclosure, Me.tsmiMarkItemUnread, Me.tsmiDeleteItem, Me.tsmiOpenContainingFolder, Me.Separator1, Me.tsmiSelectAll, Me.tsmiInvertSelection, Me.Separator3, Me.tsmiMarkAllRead, Me.tsmiMarkAllUnread})
        Me.cmFeedItems.Name = "cmFeedItems"
        Me.cmFeedItems.Size = New System.Drawing.Size(251, 308)
        '
        'tsmiGetCheckedEnclosures
        '
        Me.tsmiGetCheckedEnclosures.Image = CType(resources.GetObject("tsmiGetCheckedEnclosures.Image"), System.Drawing.Image)
        Me.tsmiGetCheckedEnclosures.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiGetCheckedEnclosures.Name = "tsmiGetCheckedEnclosures"
        Me.tsmiGetCheckedEnclosures.Size = New System.Drawing.Size(250, 22)
        Me.tsmiGetCheckedEnclosures.Text = "Get Enclosures For Selected Items"
        '
        'tsmiDeleteCheckedItems
        '
        Me.tsmiDeleteCheckedItems.Image = CType(resources.GetObject("tsmiDeleteCheckedItems.Image"), System.Drawing.Image)
        Me.tsmiDeleteCheckedItems.Name = "tsmiDeleteCheckedItems"
        Me.tsmiDeleteCheckedItems.Size = New System.Drawing.Size(250, 22)
        Me.tsmiDeleteCheckedItems.Text = "Delete Selected Items"
        '
        'tsmiMarkSelectedRead
        '
        Me.tsmiMarkSelectedRead.Image = CType(resources.GetObject("tsmiMarkSelectedRead.Image"), System.Drawing.Image)
        Me.tsmiMarkSelectedRead.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiMarkSelectedRead.Name = "tsmiMarkSelectedRead"
        Me.tsmiMarkSelectedRead.Size = New System.Drawing.Size(250, 22)
        Me.tsmiMarkSelectedRead.Text = "Mark Selected Items Read"
        '
        'tsmiMarkSelectedUnread
        '
        Me.tsmiMarkSelectedUnread.Image = CType(resources.GetObject("tsmiMarkSelectedUnread.Image"), System.Drawing.Image)
        Me.tsmiMarkSelectedUnread.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiMarkSelectedUnread.Name = "tsmiMarkSelectedUnread"
        Me.tsmiMarkSelectedUnread.Size = New System.Drawing.Size(250, 22)
        Me.tsmiMarkSelectedUnread.Text = "Mark Selected Items Unread"
        '
        'sepMulitSelect
        '
        Me.sepMulitSelect.Name = "sepMulitSelect"
        Me.sepMulitSelect.Size = New System.Drawing.Size(247, 6)
        '
        'tsmiOpenEnclosure
        '
        Me.tsmiOpenEnclosure.Image = CType(resources.GetObject("tsmiOpenEnclosure.Image"), System.Drawing.Image)
        Me.tsmiOpenEnclosure.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiOpenEnclosure.Name = "tsmiOpenEnclosure"
        Me.tsmiOpenEnclosure.Size = New System.Drawing.Size(250, 22)
        Me.tsmiOpenEnclosure.Text = "Open Enclosure File"
        '
        'tsmiGetEnclosure
        '
        Me.tsmiGetEnclosure.Image = CType(resources.GetObject("tsmiGetEnclosure.Image"), System.Drawing.Image)
        Me.tsmiGetEnclosure.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiGetEnclosure.Name = "tsmiGetEnclosure"
        Me.tsmiGetEnclosure.Size = New System.Drawing.Size(250, 22)
        Me.tsmiGetEnclosure.Text = "Get Enclosure"
        '
        'tsmiMarkItemUnread
        '
        Me.tsmiMarkItemUnread.Image = CType(resources.GetObject("tsmiMarkItemUnread.Image"), System.Drawing.Image)
        Me.tsmiMarkItemUnread.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiMarkItemUnread.Name = "tsmiMarkItemUnread"
        Me.tsmiMarkItemUnread.Size = New System.Drawing.Size(250, 22)
        Me.tsmiMarkItemUnread.Text = "Mark Unread"
        '
        'tsmiDeleteItem
        '
        Me.tsmiDeleteItem.Image = CType(resources.GetObject("tsmiDeleteItem.Image"), System.Drawing.Image)
        Me.tsmiDeleteItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiDeleteItem.Name = "tsmiDeleteItem"
        Me.tsmiDeleteItem.Size = New System.Drawing.Size(250, 22)
        Me.tsmiDeleteItem.Text = "Delete"
        '
        'tsmiOpenContainingFolder
        '
        Me.tsmiOpenContainingFolder.Image = CType(resources.GetObject("tsmiOpenContainingFolder.Image"), System.Drawing.Image)
        Me.tsmiOpenContainingFolder.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiOpenContainingFolder.Name = "tsmiOpenContainingFolder"
        Me.tsmiOpenContainingFolder.Size = New System.Drawing.Size(250, 22)
        Me.tsmiOpenContainingFolder.Text = "Open Containing Folder"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Size = New System.Drawing.Size(247, 6)
        '
        'tsmiSelectAll
        '
        Me.tsmiSelectAll.Image = CType(resources.GetObject("tsmiSelectAll.Image"), System.Drawing.Image)
        Me.tsmiSelectAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiSelectAll.Name = "tsmiSelectAll"
        Me.tsmiSelectAll.Size = New System.Drawing.Size(250, 22)
        Me.tsmiSelectAll.Text = "Select All Items"
        '
        'tsmiInvertSelection
        '
        Me.tsmiInvertSelection.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiInvertSelection.Name = "tsmiInvertSelection"
        Me.tsmiInvertSelection.Size = New System.Drawing.Size(250, 22)
        Me.tsmiInvertSelection.Text = "Invert Selection"
        '
        'Separator3
        '
        Me.Separator3.Name = "Separator3"
        Me.Separator3.Size = New System.Drawing.Size(247, 6)
        '
        'tsmiMarkAllRead
        '
        Me.tsmiMarkAllRead.Image = CType(resources.GetObject("tsmiMarkAllRead.Image"), System.Drawing.Image)
        Me.tsmiMarkAllRead.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiMarkAllRead.Name = "tsmiMarkAllRead"
        Me.tsmiMarkAllRead.Size = New System.Drawing.Size(250, 22)
        Me.tsmiMarkAllRead.Text = "Mark All Read"
        '
        'tsmiMarkAllUnread
        '
        Me.tsmiMarkAllUnread.Image = CType(resources.GetObject("tsmiMarkAllUnread.Image"), System.Drawing.Image)
        Me.tsmiMarkAllUnread.Name = "tsmiMarkAllUnread"
        Me.tsmiMarkAllUnread.Size = New System.Drawing.Size(250, 22)
        Me.tsmiMarkAllUnread.Text = "Mark All Unread"
        '
        'lvFeedItems
        '
        Me.lvFeedItems.ContextMenuStrip = Me.cmFeedItems
        Me.lvFeedItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvFeedItems.FullRowSelect = True
        Me.lvFeedItems.HideSelection = False
        Me.lvFeedItems.Location = New System.Drawing.Point(0, 0)
        Me.lvFeedItems.Name = "lvFeedItems"
        Me.lvFeedItems.Size = New System.Drawing.Size(539, 130)
        Me.lvFeedItems.SmallImageList = Me.ilFeedItemsIcons
        Me.lvFeedItems.TabIndex = 2
        Me.lvFeedItems.UseCompatibleStateImageBehavior = False
        '
        'ilFeedItemsIcons
        '
        Me.ilFeedItemsIcons.ImageStream = CType(resources.GetObject("ilFeedItemsIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilFeedItemsIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ilFeedItemsIcons.Images.SetKeyName(0, "newspaper.png")
        Me.ilFeedItemsIcons.Images.SetKeyName(1, "package.png")
        Me.ilFeedItemsIcons.Images.SetKeyName(2, "delete.png")
        '
        'wbBrowser
        '
        Me.wbBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbBrowser.Location = New System.Drawing.Point(0, 25)
        Me.wbBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbBrowser.Name = "wbBrowser"
        Me.wbBrowser.ScriptErrorsSuppressed = True
        Me.wbBrowser.Size = New System.Drawing.Size(539, 210)
        Me.wbBrowser.TabIndex = 0
        '
        'tbBrowser
        '
        Me.tbBrowser.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbBrowser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNavBack, Me.tsbNavForward, Me.tsbNavStop, Me.tsbNavReload, Me.tsbNavHome, Me.txtURL, Me.tsbNavGo, Me.tsbCurrentPageAsFeed})
        Me.tbBrowser.Location = New System.Drawing.Point(0, 0)
        Me.tbBrowser.Name = "tbBrowser"
        Me.tbBrowser.Size = New System.Drawing.Size(539, 25)
        Me.tbBrowser.TabIndex = 3
        '
        'tsbNavBack
        '
        Me.tsbNavBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNavBack.Image = CType(resources.GetObject("tsbNavBack.Image"), System.Drawing.Image)
        Me.tsbNavBack.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNavBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNavBack.Name = "tsbNavBack"
        Me.tsbNavBack.Size = New System.Drawing.Size(23, 22)
        Me.tsbNavBack.Text = "Back"
        '
        'tsbNavForward
        '
        Me.tsbNavForward.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNavForward.Image = CType(resources.GetObject("tsbNavForward.Image"), System.Drawing.Image)
        Me.tsbNavForward.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNavForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNavForward.Name = "tsbNavForward"
        Me.tsbNavForward.Size = New System.Drawing.Size(23, 22)
        Me.tsbNavForward.Text = "Forward"
        '
        'tsbNavStop
        '
        Me.tsbNavStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNavStop.Image = CType(resources.GetObject("tsbNavStop.Image"), System.Drawing.Image)
        Me.tsbNavStop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNavStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNavStop.Name = "tsbNavStop"
        Me.tsbNavStop.Size = New System.Drawing.Size(23, 22)
        Me.tsbNavStop.Text = "Stop"
        '
        'tsbNavReload
        '
        Me.tsbNavReload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNavReload.Image = CType(resources.GetObject("tsbNavReload.Image"), System.Drawing.Image)
        Me.tsbNavReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNavReload.Name = "tsbNavReload"
        Me.tsbNavReload.Size = New System.Drawing.Size(23, 22)
        Me.tsbNavReload.Text = "Reload"
        '
        'tsbNavHome
        '
        Me.tsbNavHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNavHome.Image = CType(resources.GetObject("tsbNavHome.Image"), System.Drawing.Image)
        Me.tsbNavHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNavHome.Name = "tsbNavHome"
        Me.tsbNavHome.Size = New System.Drawing.Size(23, 22)
        Me.tsbNavHome.Text = "Home"
        '
        'txtURL
        '
        Me.txtURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(300, 25)
        '
        'tsbNavGo
        '
        Me.tsbNavGo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNavGo.Image = CType(resources.GetObject("tsbNavGo.Image"), System.Drawing.Image)
        Me.tsbNavGo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNavGo.Name = "tsbNavGo"
        Me.tsbNavGo.Size = New System.Drawing.Size(23, 22)
        Me.tsbNavGo.Text = "Go"
        '
        'tsbCurrentPageAsFeed
        '
        Me.tsbCurrentPageAsFeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCurrentPageAsFeed.Image = CType(resources.GetObject("tsbCurrentPageAsFeed.Image"), System.Drawing.Image)
        Me.tsbCurrentPageAsFeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCurrentPageAsFeed.Name = "tsbCurrentPageAsFeed"
        Me.tsbCurrentPageAsFeed.Size = New System.Drawing.Size(23, 22)
        Me.tsbCurrentPageAsFeed.Text = "Add Current Page As Feed"
        '
        'sbStatusBar
        '
        Me.sbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbStatusLabel, Me.btnAutoDiscoverRSS, Me.sbProgressBar})
        Me.sbStatusBar.Location = New System.Drawing.Point(0, 394)
        Me.sbStatusBar.Name = "sbStatusBar"
        Me.sbStatusBar.Size = New System.Drawing.Size(539, 22)
        Me.sbStatusBar.SizingGrip = False
        Me.sbStatusBar.TabIndex = 1
        '
        'sbStatusLabel
        '
        Me.sbStatusLabel.Name = "sbStatusLabel"
        Me.sbStatusLabel.Size = New System.Drawing.Size(422, 17)
        Me.sbStatusLabel.Spring = True
        Me.sbStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAutoDiscoverRSS
        '
        Me.btnAutoDiscoverRSS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAutoDiscoverRSS.Image = CType(resources.GetObject("btnAutoDiscoverRSS.Image"), System.Drawing.Image)
        Me.btnAutoDiscoverRSS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAutoDiscoverRSS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAutoDiscoverRSS.Name = "btnAutoDiscoverRSS"
        Me.btnAutoDiscoverRSS.Size = New System.Drawing.Size(29, 20)
        Me.btnAutoDiscoverRSS.Text = "ToolStripDropDownButton1"
        Me.btnAutoDiscoverRSS.Visible = False
        '
        'sbProgressBar
        '
        Me.sbProgressBar.Name = "sbProgressBar"
        Me.sbProgressBar.Size = New System.Drawing.Size(100, 16)
        '
        'tsFeedItems
        '
        Me.tsFeedItems.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFeedItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnShowBrowser, Me.btnShowItemsAndBrowser, Me.btnShowItems, Me.ToolStripButton1, Me.btnShowEnclosures, Me.btnShowNewsAndEnclosures, Me.btnShowNews, Me.ToolStripSeparator2, Me.btnHideReadItems, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1})
        Me.tsFeedItems.Location = New System.Drawing.Point(0, 0)
        Me.tsFeedItems.Name = "tsFeedItems"
        Me.tsFeedItems.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tsFeedItems.Size = New System.Drawing.Size(539, 25)
        Me.tsFeedItems.TabIndex = 3
        Me.tsFeedItems.Text = "ToolStrip1"
        '
        'btnShowBrowser
        '
        Me.btnShowBrowser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnShowBrowser.Image = CType(resources.GetObject("btnShowBrowser.Image"), System.Drawing.Image)
        Me.btnShowBrowser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnShowBrowser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowBrowser.Name = "btnShowBrowser"
        Me.btnShowBrowser.Size = New System.Drawing.Size(23, 22)
        Me.btnShowBrowser.Text = "Browser"
        Me.btnShowBrowser.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnShowBrowser.ToolTipText = "Show Browser Window Only"
        '
        'btnShowItemsAndBrowser
        '
        Me.btnShowItemsAndBrowser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnShowItemsAndBrowser.Image = CType(resources.GetObject("btnShowItemsAndBrowser.Image"), System.Drawing.Image)
        Me.btnShowItemsAndBrowser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnShowItemsAndBrowser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowItemsAndBrowser.Name = "btnShowItemsAndBrowser"
        Me.btnShowItemsAndBrowser.Size = New System.Drawing.Size(23, 22)
        Me.btnShowItemsAndBrowser.Text = "Both"
        Me.btnShowItemsAndBrowser.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnShowItemsAndBrowser.ToolTipText = "Show Feed Items and Browser Window"
        '
        'btnShowItems
        '
        Me.btnShowItems.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnShowItems.Image = CType(resources.GetObject("btnShowItems.Image"), System.Drawing.Image)
        Me.btnShowItems.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnShowItems.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowItems.Name = "btnShowItems"
        Me.btnShowItems.Size = New System.Drawing.Size(23, 22)
        Me.btnShowItems.Text = "Items"
        Me.btnShowItems.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnShowItems.ToolTipText = "Show Feed Items Only"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(6, 25)
        '
        'btnShowEnclosures
        '
        Me.btnShowEnclosures.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnShowEnclosures.Image = CType(resources.GetObject("btnShowEnclosures.Image"), System.Drawing.Image)
        Me.btnShowEnclosures.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnShowEnclosures.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowEnclosures.Name = "btnShowEnclosures"
        Me.btnShowEnclosures.Size = New System.Drawing.Size(23, 22)
        Me.btnShowEnclosures.Text = "Show Items With Enclosures"
        '
        'btnShowNewsAndEnclosures
        '
        Me.btnShowNewsAndEnclosures.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnShowNewsAndEnclosures.Image = CType(resources.GetObject("btnShowNewsAndEnclosures.Image"), System.Drawing.Image)
        Me.btnShowNewsAndEnclosures.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnShowNewsAndEnclosures.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowNewsAndEnclosures.Name = "btnShowNewsAndEnclosures"
        Me.btnShowNewsAndEnclosures.Size = New System.Drawing.Size(46, 22)
        Me.btnShowNewsAndEnclosures.Text = "Show Items With And Without Enclosures"
        '
        'btnShowNews
        '
        Me.btnShowNews.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnShowNews.Image = CType(resources.GetObject("btnShowNews.Image"), System.Drawing.Image)
        Me.btnShowNews.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowNews.Name = "btnShowNews"
        Me.btnShowNews.Size = New System.Drawing.Size(23, 22)
        Me.btnShowNews.Text = "Show Items Without Enclosures"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnHideReadItems
        '
        Me.btnHideReadItems.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnHideReadItems.Image = CType(resources.GetObject("btnHideReadItems.Image"), System.Drawing.Image)
        Me.btnHideReadItems.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHideReadItems.Name = "btnHideReadItems"
        Me.btnHideReadItems.Size = New System.Drawing.Size(97, 22)
        Me.btnHideReadItems.Text = "Hide Read Items"
        Me.btnHideReadItems.ToolTipText = "Click to toggle option"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiColPubDate, Me.tsmiColFileSize, Me.tsmiColDateAquired, Me.tsmiColComments, Me.tsmiColFeedName, Me.tsmiColAuthor, Me.tsmiColCategories})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripDropDownButton1.Text = "Columns"
        Me.ToolStripDropDownButton1.ToolTipText = "Columns"
        '
        'tsmiColPubDate
        '
        Me.tsmiColPubDate.CheckOnClick = True
        Me.tsmiColPubDate.Name = "tsmiColPubDate"
        Me.tsmiColPubDate.Size = New System.Drawing.Size(143, 22)
        Me.tsmiColPubDate.Text = "Pub Date"
        '
        'tsmiColFileSize
        '
        Me.tsmiColFileSize.CheckOnClick = True
        Me.tsmiColFileSize.Name = "tsmiColFileSize"
        Me.tsmiColFileSize.Size = New System.Drawing.Size(143, 22)
        Me.tsmiColFileSize.Text = "File Size"
        '
        'tsmiColDateAquired
        '
        Me.tsmiColDateAquired.CheckOnClick = True
        Me.tsmiColDateAquired.Name = "tsmiColDateAquired"
        Me.tsmiColDateAquired.Size = New System.Drawing.Size(143, 22)
        Me.tsmiColDateAquired.Text = "Date Aquired"
        '
        'tsmiColComments
        '
        Me.tsmiColComments.CheckOnClick = True
        Me.tsmiColComments.Name = "tsmiColComments"
        Me.tsmiColComments.Size = New System.Drawing.Size(143, 22)
        Me.tsmiColComments.Text = "Comments"
        '
        'tsmiColFeedName
        '
        Me.tsmiColFeedName.CheckOnClick = True
        Me.tsmiColFeedName.Name = "tsmiColFeedName"
        Me.tsmiColFeedName.Size = New System.Drawing.Size(143, 22)
        Me.tsmiColFeedName.Text = "Feed Name"
        '
        'tsmiColAuthor
        '
        Me.tsmiColAuthor.CheckOnClick = True
        Me.tsmiColAuthor.Name = "tsmiColAuthor"
        Me.tsmiColAuthor.Size = New System.Drawing.Size(143, 22)
        Me.tsmiColAuthor.Text = "Author"
        '
        'tsmiColCategories
        '
        Me.tsmiColCategories.CheckOnClick = True
        Me.tsmiColCategories.Name = "tsmiColCategories"
        Me.tsmiColCategories.Size = New System.Drawing.Size(143, 22)
        Me.tsmiColCategories.Text = "Categories"
        '
        'cmTab
        '
        Me.cmTab.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmTab_Close, Me.cmTab_CloseAllButThis, Me.cmTab_CloseAll})
        Me.cmTab.Name = "cmTab"
        Me.cmTab.Size = New System.Drawing.Size(167, 70)
        '
        'cmTab_Close
        '
        Me.cmTab_Close.Image = CType(resources.GetObject("cmTab_Close.Image"), System.Drawing.Image)
        Me.cmTab_Close.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmTab_Close.Name = "cmTab_Close"
        Me.cmTab_Close.Size = New System.Drawing.Size(166, 22)
        Me.cmTab_Close.Text = "Close"
        '
        'cmTab_CloseAllButThis
        '
        Me.cmTab_CloseAllButThis.Image = CType(resources.GetObject("cmTab_CloseAllButThis.Image"), System.Drawing.Image)
        Me.cmTab_CloseAllButThis.Name = "cmTab_CloseAllButThis"
        Me.cmTab_CloseAllButThis.Size = New System.Drawing.Size(166, 22)
        Me.cmTab_CloseAllButThis.Text = "Close All But This"
        '
        'cmTab_CloseAll
        '
        Me.cmTab_CloseAll.Image = CType(resources.GetObject("cmTab_CloseAll.Image"), System.Drawing.Image)
        Me.cmTab_CloseAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmTab_CloseAll.Name = "cmTab_CloseAll"
        Me.cmTab_CloseAll.Size = New System.Drawing.Size(166, 22)
        Me.cmTab_CloseAll.Text = "Close All"
        '
        'FeedItemsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 416)
        Me.CloseButton = False
        Me.Controls.Add(Me.scFeedItemsAndBrowser)
        Me.Controls.Add(Me.sbStatusBar)
        Me.Controls.Add(Me.tsFeedItems)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FeedItemsPanel"
        Me.TabText = "Feeds"
        Me.Text = "FeedItems"
        Me.scFeedItemsAndBrowser.Panel1.ResumeLayout(False)
        Me.scFeedItemsAndBrowser.Panel2.ResumeLayout(False)
        Me.scFeedItemsAndBrowser.Panel2.PerformLayout()
        Me.scFeedItemsAndBrowser.ResumeLayout(False)
        Me.cmFeedItems.ResumeLayout(False)
        Me.tbBrowser.ResumeLayout(False)
        Me.tbBrowser.PerformLayout()
        Me.sbStatusBar.ResumeLayout(False)
        Me.sbStatusBar.PerformLayout()
        Me.tsFeedItems.ResumeLayout(False)
        Me.tsFeedItems.PerformLayout()
        Me.cmTab.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
