<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SynchronizationPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SynchronizationPanel))
        Me.cmTVLibrary = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmExpandAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmCollapseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmCheckAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmUncheckAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSynchronization = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ddbDevices = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnOptions = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnDeviceSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnResetSyncHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.sepLeftButtons = New System.Windows.Forms.ToolStripSeparator
        Me.btnSaveProfileSettings = New System.Windows.Forms.ToolStripButton
        Me.btnCancelProfileChanges = New System.Windows.Forms.ToolStripButton
        Me.sepRightButtons = New System.Windows.Forms.ToolStripSeparator
        Me.btnManualSync = New System.Windows.Forms.ToolStripButton
        Me.ddbAddDevice = New System.Windows.Forms.ToolStripDropDownButton
        Me.ilIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlContentUnassigned = New System.Windows.Forms.Panel
        Me.lvContentUnassigned = New System.Windows.Forms.ListView
        Me.pnlContentAll = New System.Windows.Forms.Panel
        Me.lvContentAll = New System.Windows.Forms.ListView
        Me.pnlContentDays = New System.Windows.Forms.Panel
        Me.lvContentRecentItems = New System.Windows.Forms.ListView
        Me.cmLVContentItemCount = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmUseCustSyncItemCount = New System.Windows.Forms.ToolStripMenuItem
        Me.txtSyncItemCount = New System.Windows.Forms.ToolStripTextBox
        Me.cmUseDefaultSyncItemCount = New System.Windows.Forms.ToolStripMenuItem
        Me.cmCustItemSep = New System.Windows.Forms.ToolStripSeparator
        Me.cmDefaultSynItemCount = New System.Windows.Forms.ToolStripMenuItem
        Me.txtDefaultSyncItemCount = New System.Windows.Forms.ToolStripTextBox
        Me.cmResetAllItemCountToDefault = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlContentSelected = New System.Windows.Forms.Panel
        Me.tvContentSelected = New System.Windows.Forms.TreeView
        Me.pnlContentSelectedSub = New System.Windows.Forms.Panel
        Me.lblContentSelected = New System.Windows.Forms.Label
        Me.cmTVMoveSelectedFeeds = New System.Windows.Forms.ToolStripMenuItem
        Me.cmTVMoveToUnassigned = New System.Windows.Forms.ToolStripMenuItem
        Me.cmTVMoveToAllItems = New System.Windows.Forms.ToolStripMenuItem
        Me.cmTVMoveToRecent = New System.Windows.Forms.ToolStripMenuItem
        Me.cmTVLibrary.SuspendLayout()
        Me.tsSynchronization.SuspendLayout()
        Me.pnlContentUnassigned.SuspendLayout()
        Me.pnlContentAll.SuspendLayout()
        Me.pnlContentDays.SuspendLayout()
        Me.cmLVContentItemCount.SuspendLayout()
        Me.pnlContentSelected.SuspendLayout()
        Me.pnlContentSelectedSub.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmTVLibrary
        '
        Me.cmTVLibrary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmExpandAll, Me.cmCollapseAll, Me.ToolStripSeparator1, Me.cmCheckAll, Me.cmUncheckAll, Me.ToolStripSeparator2, Me.cmRefresh, Me.cmTVMoveSelectedFeeds})
        Me.cmTVLibrary.Name = "cmTVLibrary"
        Me.cmTVLibrary.Size = New System.Drawing.Size(192, 148)
        '
        'cmExpandAll
        '
        Me.cmExpandAll.Image = CType(resources.GetObject("cmExpandAll.Image"), System.Drawing.Image)
        Me.cmExpandAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmExpandAll.Name = "cmExpandAll"
        Me.cmExpandAll.Size = New System.Drawing.Size(191, 22)
        Me.cmExpandAll.Text = "Expand All"
        '
        'cmCollapseAll
        '
        Me.cmCollapseAll.Image = CType(resources.GetObject("cmCollapseAll.Image"), System.Drawing.Image)
        Me.cmCollapseAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmCollapseAll.Name = "cmCollapseAll"
        Me.cmCollapseAll.Size = New System.Drawing.Size(191, 22)
        Me.cmCollapseAll.Text = "Collapse All"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'cmCheckAll
        '
        Me.cmCheckAll.Image = CType(resources.GetObject("cmCheckAll.Image"), System.Drawing.Image)
        Me.cmCheckAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmCheckAll.Name = "cmCheckAll"
        Me.cmCheckAll.Size = New System.Drawing.Size(191, 22)
        Me.cmCheckAll.Text = "Check All"
        '
        'cmUncheckAll
        '
        Me.cmUncheckAll.Image = CType(resources.GetObject("cmUncheckAll.Image"), System.Drawing.Image)
        Me.cmUncheckAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmUncheckAll.Name = "cmUncheckAll"
        Me.cmUncheckAll.Size = New System.Drawing.Size(191, 22)
        Me.cmUncheckAll.Text = "Uncheck All"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'cmRefresh
        '
        Me.cmRefresh.Image = CType(resources.GetObject("cmRefresh.Image"), System.Drawing.Image)
        Me.cmRefresh.Name = "cmRefresh"
        Me.cmRefresh.Size = New System.Drawing.Size(191, 22)
        Me.cmRefresh.Text = "Refresh"
        '
        'tsSynchronization
        '
        Me.tsSynchronization.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSynchronization.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ddbDevices, Me.btnOptions, Me.sepLeftButtons, Me.btnSaveProfileSettings, Me.btnCancelProfileChanges, Me.sepRightButtons, Me.btnManualSync, Me.ddbAddDevice})
        Me.tsSynchronization.Location = New System.Drawing.Point(0, 0)
        Me.tsSynchronization.Name = "tsSynchronization"
        Me.tsSynchronization.Size = New System.Drawing.Size(606, 25)
        Me.tsSynchronization.TabIndex = 5
        Me.tsSynchronization.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(43, 22)
        Me.ToolStripLabel1.Text = "Device:"
        '
        'ddbDevices
        '
        Me.ddbDevices.Image = CType(resources.GetObject("ddbDevices.Image"), System.Drawing.Image)
        Me.ddbDevices.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ddbDevices.Name = "ddbDevices"
        Me.ddbDevices.Size = New System.Drawing.Size(107, 22)
        Me.ddbDevices.Text = "Choose One..."
        '
        'btnOptions
        '
        Me.btnOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDeviceSettings, Me.ToolStripSeparator4, Me.btnResetSyncHistory})
        Me.btnOptions.Enabled = False
        Me.btnOptions.Image = CType(resources.GetObject("btnOptions.Image"), System.Drawing.Image)
        Me.btnOptions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOptions.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(29, 22)
        Me.btnOptions.Text = "Options"
        '
        'btnDeviceSettings
        '
        Me.btnDeviceSettings.Image = CType(resources.GetObject("btnDeviceSettings.Image"), System.Drawing.Image)
        Me.btnDeviceSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDeviceSettings.Name = "btnDeviceSettings"
        Me.btnDeviceSettings.Size = New System.Drawing.Size(165, 22)
        Me.btnDeviceSettings.Text = "Preferences..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(162, 6)
        '
        'btnResetSyncHistory
        '
        Me.btnResetSyncHistory.Image = CType(resources.GetObject("btnResetSyncHistory.Image"), System.Drawing.Image)
        Me.btnResetSyncHistory.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnResetSyncHistory.Name = "btnResetSyncHistory"
        Me.btnResetSyncHistory.Size = New System.Drawing.Size(165, 22)
        Me.btnResetSyncHistory.Text = "Reset Sync History"
        Me.btnResetSyncHistory.ToolTipText = "Reset synchronization history after reformatting device."
        '
        'sepLeftButtons
        '
        Me.sepLeftButtons.Margin = New System.Windows.Forms.Padding(5, 0, 2, 0)
        Me.sepLeftButtons.Name = "sepLeftButtons"
        Me.sepLeftButtons.Size = New System.Drawing.Size(6, 25)
        Me.sepLeftButtons.Visible = False
        '
        'btnSaveProfileSettings
        '
        Me.btnSaveProfileSettings.Checked = True
        Me.btnSaveProfileSettings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnSaveProfileSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSaveProfileSettings.Image = CType(resources.GetObject("btnSaveProfileSettings.Image"), System.Drawing.Image)
        Me.btnSaveProfileSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSaveProfileSettings.Name = "btnSaveProfileSettings"
        Me.btnSaveProfileSettings.Size = New System.Drawing.Size(23, 22)
        Me.btnSaveProfileSettings.Text = "Save"
        Me.btnSaveProfileSettings.Visible = False
        '
        'btnCancelProfileChanges
        '
        Me.btnCancelProfileChanges.Checked = True
        Me.btnCancelProfileChanges.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnCancelProfileChanges.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCancelProfileChanges.Image = CType(resources.GetObject("btnCancelProfileChanges.Image"), System.Drawing.Image)
        Me.btnCancelProfileChanges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelProfileChanges.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.btnCancelProfileChanges.Name = "btnCancelProfileChanges"
        Me.btnCancelProfileChanges.Size = New System.Drawing.Size(23, 22)
        Me.btnCancelProfileChanges.Text = "Cancel"
        Me.btnCancelProfileChanges.Visible = False
        '
        'sepRightButtons
        '
        Me.sepRightButtons.Name = "sepRightButtons"
        Me.sepRightButtons.Size = New System.Drawing.Size(6, 25)
        Me.sepRightButtons.Visible = False
        '
        'btnManualSync
        '
        Me.btnManualSync.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnManualSync.Enabled = False
        Me.btnManualSync.Image = CType(resources.GetObject("btnManualSync.Image"), System.Drawing.Image)
        Me.btnManualSync.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnManualSync.Margin = New System.Windows.Forms.Padding(8, 1, 0, 2)
        Me.btnManualSync.Name = "btnManualSync"
        Me.btnManualSync.Size = New System.Drawing.Size(23, 22)
        Me.btnManualSync.Text = "Synchronize"
        Me.btnManualSync.ToolTipText = "Synchronize This Device"
        '
        'ddbAddDevice
        '
        Me.ddbAddDevice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ddbAddDevice.Image = CType(resources.GetObject("ddbAddDevice.Image"), System.Drawing.Image)
        Me.ddbAddDevice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ddbAddDevice.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ddbAddDevice.Name = "ddbAddDevice"
        Me.ddbAddDevice.Size = New System.Drawing.Size(29, 22)
        Me.ddbAddDevice.Text = "Add New..."
        Me.ddbAddDevice.ToolTipText = "Add New Device"
        '
        'ilIcon
        '
        Me.ilIcon.ImageStream = CType(resources.GetObject("ilIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.ilIcon.Images.SetKeyName(0, "clean green device.png")
        Me.ilIcon.Images.SetKeyName(1, "unattached green device.png")
        '
        'pnlContentUnassigned
        '
        Me.pnlContentUnassigned.Controls.Add(Me.lvContentUnassigned)
        Me.pnlContentUnassigned.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlContentUnassigned.Location = New System.Drawing.Point(0, 25)
        Me.pnlContentUnassigned.Name = "pnlContentUnassigned"
        Me.pnlContentUnassigned.Size = New System.Drawing.Size(153, 246)
        Me.pnlContentUnassigned.TabIndex = 6
        '
        'lvContentUnassigned
        '
        Me.lvContentUnassigned.AllowDrop = True
        Me.lvContentUnassigned.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContentUnassigned.Location = New System.Drawing.Point(0, 0)
        Me.lvContentUnassigned.Name = "lvContentUnassigned"
        Me.lvContentUnassigned.Size = New System.Drawing.Size(153, 246)
        Me.lvContentUnassigned.TabIndex = 2
        Me.lvContentUnassigned.UseCompatibleStateImageBehavior = False
        '
        'pnlContentAll
        '
        Me.pnlContentAll.Controls.Add(Me.lvContentAll)
        Me.pnlContentAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlContentAll.Location = New System.Drawing.Point(153, 25)
        Me.pnlContentAll.Name = "pnlContentAll"
        Me.pnlContentAll.Size = New System.Drawing.Size(172, 246)
        Me.pnlContentAll.TabIndex = 8
        '
        'lvContentAll
        '
        Me.lvContentAll.AllowDrop = True
        Me.lvContentAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContentAll.Location = New System.Drawing.Point(0, 0)
        Me.lvContentAll.Name = "lvContentAll"
        Me.lvContentAll.Size = New System.Drawing.Size(172, 246)
        Me.lvContentAll.TabIndex = 2
        Me.lvContentAll.UseCompatibleStateImageBehavior = False
        '
        'pnlContentDays
        '
        Me.pnlContentDays.Controls.Add(Me.lvContentRecentItems)
        Me.pnlContentDays.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlContentDays.Location = New System.Drawing.Point(325, 25)
        Me.pnlContentDays.Name = "pnlContentDays"
        Me.pnlContentDays.Size = New System.Drawing.Size(171, 246)
        Me.pnlContentDays.TabIndex = 10
        '
        'lvContentRecentItems
        '
        Me.lvContentRecentItems.AllowDrop = True
        Me.lvContentRecentItems.ContextMenuStrip = Me.cmLVContentItemCount
        Me.lvContentRecentItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContentRecentItems.Location = New System.Drawing.Point(0, 0)
        Me.lvContentRecentItems.Name = "lvContentRecentItems"
        Me.lvContentRecentItems.Size = New System.Drawing.Size(171, 246)
        Me.lvContentRecentItems.TabIndex = 2
        Me.lvContentRecentItems.UseCompatibleStateImageBehavior = False
        '
        'cmLVContentItemCount
        '
        Me.cmLVContentItemCount.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmUseCustSyncItemCount, Me.cmUseDefaultSyncItemCount, Me.cmCustItemSep, Me.cmDefaultSynItemCount, Me.cmResetAllItemCountToDefault})
        Me.cmLVContentItemCount.Name = "cmLVContentItemCount"
        Me.cmLVContentItemCount.Size = New System.Drawing.Size(194, 98)
        '
        'cmUseCustSyncItemCount
        '
        Me.cmUseCustSyncItemCount.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtSyncItemCount})
        Me.cmUseCustSyncItemCount.Image = CType(resources.GetObject("cmUseCustSyncItemCount.Image"), System.Drawing.Image)
        Me.cmUseCustSyncItemCount.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmUseCustSyncItemCount.Name = "cmUseCustSyncItemCount"
        Me.cmUseCustSyncItemCount.Size = New System.Drawing.Size(193, 22)
        Me.cmUseCustSyncItemCount.Text = "Custom Sync Item Count"
        '
        'txtSyncItemCount
        '
        Me.txtSyncItemCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSyncItemCount.Name = "txtSyncItemCount"
        Me.txtSyncItemCount.Size = New System.Drawing.Size(100, 21)
        '
        'cmUseDefaultSyncItemCount
        '
        Me.cmUseDefaultSyncItemCount.Image = CType(resources.GetObject("cmUseDefaultSyncItemCount.Image"), System.Drawing.Image)
        Me.cmUseDefaultSyncItemCount.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmUseDefaultSyncItemCount.Name = "cmUseDefaultSyncItemCount"
        Me.cmUseDefaultSyncItemCount.Size = New System.Drawing.Size(193, 22)
        Me.cmUseDefaultSyncItemCount.Text = "Use Default"
        '
        'cmCustItemSep
        '
        Me.cmCustItemSep.Name = "cmCustItemSep"
        Me.cmCustItemSep.Size = New System.Drawing.Size(190, 6)
        '
        'cmDefaultSynItemCount
        '
        Me.cmDefaultSynItemCount.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtDefaultSyncItemCount})
        Me.cmDefaultSynItemCount.Image = CType(resources.GetObject("cmDefaultSynItemCount.Image"), System.Drawing.Image)
        Me.cmDefaultSynItemCount.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmDefaultSynItemCount.Name = "cmDefaultSynItemCount"
        Me.cmDefaultSynItemCount.Size = New System.Drawing.Size(193, 22)
        Me.cmDefaultSynItemCount.Text = "Default Sync Item Count"
        '
        'txtDefaultSyncItemCount
        '
        Me.txtDefaultSyncItemCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefaultSyncItemCount.Name = "txtDefaultSyncItemCount"
        Me.txtDefaultSyncItemCount.Size = New System.Drawing.Size(100, 21)
        '
        'cmResetAllItemCountToDefault
        '
        Me.cmResetAllItemCountToDefault.Image = CType(resources.GetObject("cmResetAllItemCountToDefault.Image"), System.Drawing.Image)
        Me.cmResetAllItemCountToDefault.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmResetAllItemCountToDefault.Name = "cmResetAllItemCountToDefault"
        Me.cmResetAllItemCountToDefault.Size = New System.Drawing.Size(193, 22)
        Me.cmResetAllItemCountToDefault.Text = "Reset All To Default"
        '
        'pnlContentSelected
        '
        Me.pnlContentSelected.Controls.Add(Me.tvContentSelected)
        Me.pnlContentSelected.Controls.Add(Me.pnlContentSelectedSub)
        Me.pnlContentSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContentSelected.Location = New System.Drawing.Point(496, 25)
        Me.pnlContentSelected.Name = "pnlContentSelected"
        Me.pnlContentSelected.Size = New System.Drawing.Size(110, 246)
        Me.pnlContentSelected.TabIndex = 11
        '
        'tvContentSelected
        '
        Me.tvContentSelected.AllowDrop = True
        Me.tvContentSelected.CheckBoxes = True
        Me.tvContentSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvContentSelected.Location = New System.Drawing.Point(0, 19)
        Me.tvContentSelected.Name = "tvContentSelected"
        Me.tvContentSelected.ShowLines = False
        Me.tvContentSelected.Size = New System.Drawing.Size(110, 227)
        Me.tvContentSelected.TabIndex = 0
        '
        'pnlContentSelectedSub
        '
        Me.pnlContentSelectedSub.Controls.Add(Me.lblContentSelected)
        Me.pnlContentSelectedSub.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlContentSelectedSub.Location = New System.Drawing.Point(0, 0)
        Me.pnlContentSelectedSub.Name = "pnlContentSelectedSub"
        Me.pnlContentSelectedSub.Size = New System.Drawing.Size(110, 19)
        Me.pnlContentSelectedSub.TabIndex = 1
        '
        'lblContentSelected
        '
        Me.lblContentSelected.AutoSize = True
        Me.lblContentSelected.Location = New System.Drawing.Point(3, 3)
        Me.lblContentSelected.Name = "lblContentSelected"
        Me.lblContentSelected.Size = New System.Drawing.Size(77, 13)
        Me.lblContentSelected.TabIndex = 0
        Me.lblContentSelected.Text = "Selected Items"
        '
        'cmTVMoveSelectedFeeds
        '
        Me.cmTVMoveSelectedFeeds.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmTVMoveToUnassigned, Me.cmTVMoveToAllItems, Me.cmTVMoveToRecent})
        Me.cmTVMoveSelectedFeeds.Enabled = False
        Me.cmTVMoveSelectedFeeds.Image = CType(resources.GetObject("cmTVMoveSelectedFeeds.Image"), System.Drawing.Image)
        Me.cmTVMoveSelectedFeeds.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmTVMoveSelectedFeeds.Name = "cmTVMoveSelectedFeeds"
        Me.cmTVMoveSelectedFeeds.Size = New System.Drawing.Size(191, 22)
        Me.cmTVMoveSelectedFeeds.Text = "Move Selected Feeds To"
        '
        'cmTVMoveToUnassigned
        '
        Me.cmTVMoveToUnassigned.Name = "cmTVMoveToUnassigned"
        Me.cmTVMoveToUnassigned.Size = New System.Drawing.Size(157, 22)
        Me.cmTVMoveToUnassigned.Text = "Unassigned List"
        '
        'cmTVMoveToAllItems
        '
        Me.cmTVMoveToAllItems.Name = "cmTVMoveToAllItems"
        Me.cmTVMoveToAllItems.Size = New System.Drawing.Size(157, 22)
        Me.cmTVMoveToAllItems.Text = "All Items List"
        '
        'cmTVMoveToRecent
        '
        Me.cmTVMoveToRecent.Name = "cmTVMoveToRecent"
        Me.cmTVMoveToRecent.Size = New System.Drawing.Size(157, 22)
        Me.cmTVMoveToRecent.Text = "Recent Items List"
        '
        'SynchronizationPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 271)
        Me.CloseButton = False
        Me.Controls.Add(Me.pnlContentSelected)
        Me.Controls.Add(Me.pnlContentDays)
        Me.Controls.Add(Me.pnlContentAll)
        Me.Controls.Add(Me.pnlContentUnassigned)
        Me.Controls.Add(Me.tsSynchronization)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SynchronizationPanel"
        Me.TabText = "Synchronization"
        Me.Text = "Synchronization"
        Me.cmTVLibrary.ResumeLayout(False)
        Me.tsSynchronization.ResumeLayout(False)
        Me.tsSynchronization.PerformLayout()
        Me.pnlContentUnassigned.ResumeLayout(False)
        Me.pnlContentAll.ResumeLayout(False)
        Me.pnlContentDays.ResumeLayout(False)
        Me.cmLVContentItemCount.ResumeLayout(False)
        Me.pnlContentSelected.ResumeLayout(False)
        Me.pnlContentSelectedSub.ResumeLayout(False)
        Me.pnlContentSelectedSub.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsSynchronization As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnManualSync As System.Windows.Forms.ToolStripButton
    Friend WithEvents ddbDevices As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ddbAddDevice As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmTVLibrary As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmExpandAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCollapseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmCheckAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmUncheckAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilIcon As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlContentUnassigned As System.Windows.Forms.Panel
    Friend WithEvents pnlContentAll As System.Windows.Forms.Panel
    Friend WithEvents pnlContentDays As System.Windows.Forms.Panel
    Friend WithEvents pnlContentSelected As System.Windows.Forms.Panel
    Friend WithEvents tvContentSelected As System.Windows.Forms.TreeView
    Friend WithEvents pnlContentSelectedSub As System.Windows.Forms.Panel
    Friend WithEvents lblContentSelected As System.Windows.Forms.Label
    Friend WithEvents lvContentUnassigned As System.Windows.Forms.ListView
    Friend WithEvents lvContentAll As System.Windows.Forms.ListView
    Friend WithEvents lvContentRecentItems As System.Windows.Forms.ListView
    Friend WithEvents cmLVContentItemCount As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmUseCustSyncItemCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCustItemSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmDefaultSynItemCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDefaultSyncItemCount As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents txtSyncItemCount As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmResetAllItemCountToDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnDeviceSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnResetSyncHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSaveProfileSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelProfileChanges As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepLeftButtons As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sepRightButtons As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmUseDefaultSyncItemCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTVMoveSelectedFeeds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTVMoveToUnassigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTVMoveToAllItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTVMoveToRecent As System.Windows.Forms.ToolStripMenuItem
End Class
