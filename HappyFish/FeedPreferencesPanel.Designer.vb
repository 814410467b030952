<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeedPreferencesPanel
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FeedPreferencesPanel))
		Me.pgbGeneral = New System.Windows.Forms.GroupBox
		Me.btnBrowse = New System.Windows.Forms.Button
		Me.txtLocalDirectory = New System.Windows.Forms.TextBox
		Me.txtTitle = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.btnRestoreTitle = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.pgbFeedCheckMode = New System.Windows.Forms.GroupBox
		Me.rbDoNotDownload = New System.Windows.Forms.RadioButton
		Me.rbDoDownload = New System.Windows.Forms.RadioButton
		Me.pgbAutoDelete = New System.Windows.Forms.GroupBox
		Me.nudKeepCount = New System.Windows.Forms.NumericUpDown
		Me.nudDeleteIntervalCount = New System.Windows.Forms.NumericUpDown
		Me.cbxRetainEnclosures = New System.Windows.Forms.CheckBox
		Me.rbDeleteNever = New System.Windows.Forms.RadioButton
		Me.cboDeleteTimeInterval = New System.Windows.Forms.ComboBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.rbDeleteByCount = New System.Windows.Forms.RadioButton
		Me.rbDeleteByTime = New System.Windows.Forms.RadioButton
		Me.pgbSchedule = New System.Windows.Forms.GroupBox
		Me.gbCustomScheduleSettings = New System.Windows.Forms.GroupBox
		Me.dtpStartTime = New System.Windows.Forms.DateTimePicker
		Me.Label6 = New System.Windows.Forms.Label
		Me.gbWeekDays = New System.Windows.Forms.GroupBox
		Me.cboScheduleWeekDay = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.gbFrequency = New System.Windows.Forms.GroupBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.nudScheduleIntervalCount = New System.Windows.Forms.NumericUpDown
		Me.lblUnit = New System.Windows.Forms.Label
		Me.cboScheduleIntervalUnit = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.rbScheduleOff = New System.Windows.Forms.RadioButton
		Me.rbScheduleCustom = New System.Windows.Forms.RadioButton
		Me.rbScheduleGlobal = New System.Windows.Forms.RadioButton
		Me.pgbID3Tags = New System.Windows.Forms.GroupBox
		Me.cbxRenameFilesToMatchItemTitle = New System.Windows.Forms.CheckBox
		Me.cbxChangeGenre = New System.Windows.Forms.CheckBox
		Me.gbGenreOptions = New System.Windows.Forms.GroupBox
		Me.txtCustomGenre = New System.Windows.Forms.TextBox
		Me.rbUseFeedForGenre = New System.Windows.Forms.RadioButton
		Me.rbUseCustomGenre = New System.Windows.Forms.RadioButton
		Me.btnClose = New System.Windows.Forms.Button
		Me.tvFeeds = New System.Windows.Forms.TreeView
		Me.cmTVFeeds = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.cmExpandAll = New System.Windows.Forms.ToolStripMenuItem
		Me.cmCollapseAll = New System.Windows.Forms.ToolStripMenuItem
		Me.ilTVFeeds = New System.Windows.Forms.ImageList(Me.components)
		Me.lblFeedOfInterest = New System.Windows.Forms.Label
		Me.pgbGeneral.SuspendLayout()
		Me.pgbFeedCheckMode.SuspendLayout()
		Me.pgbAutoDelete.SuspendLayout()
		CType(Me.nudKeepCount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudDeleteIntervalCount, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pgbSchedule.SuspendLayout()
		Me.gbCustomScheduleSettings.SuspendLayout()
		Me.gbWeekDays.SuspendLayout()
		Me.gbFrequency.SuspendLayout()
		CType(Me.nudScheduleIntervalCount, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pgbID3Tags.SuspendLayout()
		Me.gbGenreOptions.SuspendLayout()
		Me.cmTVFeeds.SuspendLayout()
		Me.SuspendLayout()
		'
		'pgbGeneral
		'
		Me.pgbGeneral.Controls.Add(Me.btnBrowse)
		Me.pgbGeneral.Controls.Add(Me.txtLocalDirectory)
		Me.pgbGeneral.Controls.Add(Me.txtTitle)
		Me.pgbGeneral.Controls.Add(Me.Label4)
		Me.pgbGeneral.Controls.Add(Me.btnRestoreTitle)
		Me.pgbGeneral.Controls.Add(Me.Label1)
		Me.pgbGeneral.Location = New System.Drawing.Point(235, 32)
		Me.pgbGeneral.Name = "pgbGeneral"
		Me.pgbGeneral.Size = New System.Drawing.Size(435, 250)
		Me.pgbGeneral.TabIndex = 21
		Me.pgbGeneral.TabStop = False
		Me.pgbGeneral.Text = "General"
		'
		'btnBrowse
		'
		Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnBrowse.Location = New System.Drawing.Point(331, 79)
		Me.btnBrowse.Name = "btnBrowse"
		Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
		Me.btnBrowse.TabIndex = 19
		Me.btnBrowse.Text = "&Browse..."
		'
		'txtLocalDirectory
		'
		Me.txtLocalDirectory.Location = New System.Drawing.Point(14, 81)
		Me.txtLocalDirectory.Name = "txtLocalDirectory"
		Me.txtLocalDirectory.Size = New System.Drawing.Size(305, 20)
		Me.txtLocalDirectory.TabIndex = 18
		'
		'txtTitle
		'
		Me.txtTitle.Location = New System.Drawing.Point(14, 38)
		Me.txtTitle.Name = "txtTitle"
		Me.txtTitle.Size = New System.Drawing.Size(305, 20)
		Me.txtTitle.TabIndex = 16
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(12, 65)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(62, 13)
		Me.Label4.TabIndex = 17
		Me.Label4.Text = "Enclosures:"
		'
		'btnRestoreTitle
		'
		Me.btnRestoreTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnRestoreTitle.Location = New System.Drawing.Point(331, 36)
		Me.btnRestoreTitle.Name = "btnRestoreTitle"
		Me.btnRestoreTitle.Size = New System.Drawing.Size(75, 23)
		Me.btnRestoreTitle.TabIndex = 20
		Me.btnRestoreTitle.Text = "&Restore Title"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(12, 22)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(57, 13)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "Feed Title:"
		'
		'pgbFeedCheckMode
		'
		Me.pgbFeedCheckMode.Controls.Add(Me.rbDoNotDownload)
		Me.pgbFeedCheckMode.Controls.Add(Me.rbDoDownload)
		Me.pgbFeedCheckMode.Location = New System.Drawing.Point(235, 32)
		Me.pgbFeedCheckMode.Name = "pgbFeedCheckMode"
		Me.pgbFeedCheckMode.Size = New System.Drawing.Size(435, 250)
		Me.pgbFeedCheckMode.TabIndex = 6
		Me.pgbFeedCheckMode.TabStop = False
		Me.pgbFeedCheckMode.Text = "Feed Check Mode"
		'
		'rbDoNotDownload
		'
		Me.rbDoNotDownload.Location = New System.Drawing.Point(12, 48)
		Me.rbDoNotDownload.Name = "rbDoNotDownload"
		Me.rbDoNotDownload.Size = New System.Drawing.Size(173, 24)
		Me.rbDoNotDownload.TabIndex = 3
		Me.rbDoNotDownload.Text = "Catalo&g New Enclosures"
		'
		'rbDoDownload
		'
		Me.rbDoDownload.Location = New System.Drawing.Point(12, 22)
		Me.rbDoDownload.Name = "rbDoDownload"
		Me.rbDoDownload.Size = New System.Drawing.Size(238, 24)
		Me.rbDoDownload.TabIndex = 2
		Me.rbDoDownload.Text = "Download &New Enclosures (Default)"
		'
		'pgbAutoDelete
		'
		Me.pgbAutoDelete.Controls.Add(Me.nudKeepCount)
		Me.pgbAutoDelete.Controls.Add(Me.nudDeleteIntervalCount)
		Me.pgbAutoDelete.Controls.Add(Me.cbxRetainEnclosures)
		Me.pgbAutoDelete.Controls.Add(Me.rbDeleteNever)
		Me.pgbAutoDelete.Controls.Add(Me.cboDeleteTimeInterval)
		Me.pgbAutoDelete.Controls.Add(Me.Label8)
		Me.pgbAutoDelete.Controls.Add(Me.rbDeleteByCount)
		Me.pgbAutoDelete.Controls.Add(Me.rbDeleteByTime)
		Me.pgbAutoDelete.Location = New System.Drawing.Point(235, 32)
		Me.pgbAutoDelete.Name = "pgbAutoDelete"
		Me.pgbAutoDelete.Size = New System.Drawing.Size(435, 250)
		Me.pgbAutoDelete.TabIndex = 6
		Me.pgbAutoDelete.TabStop = False
		Me.pgbAutoDelete.Text = "Automatic Deletion"
		'
		'nudKeepCount
		'
		Me.nudKeepCount.Location = New System.Drawing.Point(100, 78)
		Me.nudKeepCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudKeepCount.Name = "nudKeepCount"
		Me.nudKeepCount.Size = New System.Drawing.Size(43, 20)
		Me.nudKeepCount.TabIndex = 12
		Me.nudKeepCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'nudDeleteIntervalCount
		'
		Me.nudDeleteIntervalCount.Location = New System.Drawing.Point(142, 52)
		Me.nudDeleteIntervalCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudDeleteIntervalCount.Name = "nudDeleteIntervalCount"
		Me.nudDeleteIntervalCount.Size = New System.Drawing.Size(43, 20)
		Me.nudDeleteIntervalCount.TabIndex = 11
		Me.nudDeleteIntervalCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'cbxRetainEnclosures
		'
		Me.cbxRetainEnclosures.Location = New System.Drawing.Point(28, 116)
		Me.cbxRetainEnclosures.Name = "cbxRetainEnclosures"
		Me.cbxRetainEnclosures.Size = New System.Drawing.Size(389, 18)
		Me.cbxRetainEnclosures.TabIndex = 10
		Me.cbxRetainEnclosures.Text = "If the item has an enclosure file then delete the item but keep the &file"
		'
		'rbDeleteNever
		'
		Me.rbDeleteNever.Location = New System.Drawing.Point(12, 22)
		Me.rbDeleteNever.Name = "rbDeleteNever"
		Me.rbDeleteNever.Size = New System.Drawing.Size(227, 24)
		Me.rbDeleteNever.TabIndex = 3
		Me.rbDeleteNever.Text = "&Do not automatically delete old items"
		'
		'cboDeleteTimeInterval
		'
		Me.cboDeleteTimeInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDeleteTimeInterval.Location = New System.Drawing.Point(191, 51)
		Me.cboDeleteTimeInterval.Name = "cboDeleteTimeInterval"
		Me.cboDeleteTimeInterval.Size = New System.Drawing.Size(81, 21)
		Me.cboDeleteTimeInterval.TabIndex = 1
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(147, 80)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(31, 13)
		Me.Label8.TabIndex = 9
		Me.Label8.Text = "items"
		'
		'rbDeleteByCount
		'
		Me.rbDeleteByCount.Location = New System.Drawing.Point(12, 74)
		Me.rbDeleteByCount.Name = "rbDeleteByCount"
		Me.rbDeleteByCount.Size = New System.Drawing.Size(87, 24)
		Me.rbDeleteByCount.TabIndex = 2
		Me.rbDeleteByCount.Text = "&Keep the last"
		'
		'rbDeleteByTime
		'
		Me.rbDeleteByTime.Location = New System.Drawing.Point(12, 48)
		Me.rbDeleteByTime.Name = "rbDeleteByTime"
		Me.rbDeleteByTime.Size = New System.Drawing.Size(145, 24)
		Me.rbDeleteByTime.TabIndex = 6
		Me.rbDeleteByTime.Text = "Delete ite&ms older than"
		'
		'pgbSchedule
		'
		Me.pgbSchedule.Controls.Add(Me.gbCustomScheduleSettings)
		Me.pgbSchedule.Controls.Add(Me.rbScheduleOff)
		Me.pgbSchedule.Controls.Add(Me.rbScheduleCustom)
		Me.pgbSchedule.Controls.Add(Me.rbScheduleGlobal)
		Me.pgbSchedule.Location = New System.Drawing.Point(235, 32)
		Me.pgbSchedule.Name = "pgbSchedule"
		Me.pgbSchedule.Size = New System.Drawing.Size(435, 250)
		Me.pgbSchedule.TabIndex = 6
		Me.pgbSchedule.TabStop = False
		Me.pgbSchedule.Text = "Schedule"
		'
		'gbCustomScheduleSettings
		'
		Me.gbCustomScheduleSettings.Controls.Add(Me.dtpStartTime)
		Me.gbCustomScheduleSettings.Controls.Add(Me.Label6)
		Me.gbCustomScheduleSettings.Controls.Add(Me.gbWeekDays)
		Me.gbCustomScheduleSettings.Controls.Add(Me.gbFrequency)
		Me.gbCustomScheduleSettings.Controls.Add(Me.cboScheduleIntervalUnit)
		Me.gbCustomScheduleSettings.Controls.Add(Me.Label2)
		Me.gbCustomScheduleSettings.Enabled = False
		Me.gbCustomScheduleSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.gbCustomScheduleSettings.Location = New System.Drawing.Point(28, 68)
		Me.gbCustomScheduleSettings.Name = "gbCustomScheduleSettings"
		Me.gbCustomScheduleSettings.Size = New System.Drawing.Size(341, 97)
		Me.gbCustomScheduleSettings.TabIndex = 2
		Me.gbCustomScheduleSettings.TabStop = False
		'
		'dtpStartTime
		'
		Me.dtpStartTime.Checked = False
		Me.dtpStartTime.CustomFormat = "h:mm tt"
		Me.dtpStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtpStartTime.Location = New System.Drawing.Point(246, 12)
		Me.dtpStartTime.Name = "dtpStartTime"
		Me.dtpStartTime.ShowUpDown = True
		Me.dtpStartTime.Size = New System.Drawing.Size(85, 20)
		Me.dtpStartTime.TabIndex = 4
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(188, 16)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(54, 13)
		Me.Label6.TabIndex = 7
		Me.Label6.Text = "Start time:"
		'
		'gbWeekDays
		'
		Me.gbWeekDays.Controls.Add(Me.cboScheduleWeekDay)
		Me.gbWeekDays.Controls.Add(Me.Label5)
		Me.gbWeekDays.Enabled = False
		Me.gbWeekDays.Location = New System.Drawing.Point(191, 37)
		Me.gbWeekDays.Name = "gbWeekDays"
		Me.gbWeekDays.Size = New System.Drawing.Size(140, 50)
		Me.gbWeekDays.TabIndex = 6
		Me.gbWeekDays.TabStop = False
		Me.gbWeekDays.Text = "Day of the week"
		'
		'cboScheduleWeekDay
		'
		Me.cboScheduleWeekDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboScheduleWeekDay.Location = New System.Drawing.Point(29, 18)
		Me.cboScheduleWeekDay.Name = "cboScheduleWeekDay"
		Me.cboScheduleWeekDay.Size = New System.Drawing.Size(99, 21)
		Me.cboScheduleWeekDay.TabIndex = 8
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(6, 21)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(24, 13)
		Me.Label5.TabIndex = 7
		Me.Label5.Text = "On:"
		'
		'gbFrequency
		'
		Me.gbFrequency.Controls.Add(Me.Label3)
		Me.gbFrequency.Controls.Add(Me.nudScheduleIntervalCount)
		Me.gbFrequency.Controls.Add(Me.lblUnit)
		Me.gbFrequency.Enabled = False
		Me.gbFrequency.Location = New System.Drawing.Point(9, 37)
		Me.gbFrequency.Name = "gbFrequency"
		Me.gbFrequency.Size = New System.Drawing.Size(176, 50)
		Me.gbFrequency.TabIndex = 5
		Me.gbFrequency.TabStop = False
		Me.gbFrequency.Text = "Frequency"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(6, 21)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(37, 13)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "Every:"
		'
		'nudScheduleIntervalCount
		'
		Me.nudScheduleIntervalCount.Location = New System.Drawing.Point(48, 19)
		Me.nudScheduleIntervalCount.Maximum = New Decimal(New Integer() {10080, 0, 0, 0})
		Me.nudScheduleIntervalCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudScheduleIntervalCount.Name = "nudScheduleIntervalCount"
		Me.nudScheduleIntervalCount.Size = New System.Drawing.Size(54, 20)
		Me.nudScheduleIntervalCount.TabIndex = 2
		Me.nudScheduleIntervalCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'lblUnit
		'
		Me.lblUnit.AutoSize = True
		Me.lblUnit.Location = New System.Drawing.Point(110, 24)
		Me.lblUnit.Name = "lblUnit"
		Me.lblUnit.Size = New System.Drawing.Size(0, 13)
		Me.lblUnit.TabIndex = 4
		'
		'cboScheduleIntervalUnit
		'
		Me.cboScheduleIntervalUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboScheduleIntervalUnit.Location = New System.Drawing.Point(57, 13)
		Me.cboScheduleIntervalUnit.Name = "cboScheduleIntervalUnit"
		Me.cboScheduleIntervalUnit.Size = New System.Drawing.Size(94, 21)
		Me.cboScheduleIntervalUnit.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(6, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(45, 13)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "Interval:"
		'
		'rbScheduleOff
		'
		Me.rbScheduleOff.Location = New System.Drawing.Point(12, 171)
		Me.rbScheduleOff.Name = "rbScheduleOff"
		Me.rbScheduleOff.Size = New System.Drawing.Size(279, 24)
		Me.rbScheduleOff.TabIndex = 3
		Me.rbScheduleOff.Text = "Do not &include this feed in scheduled checks"
		'
		'rbScheduleCustom
		'
		Me.rbScheduleCustom.Location = New System.Drawing.Point(12, 48)
		Me.rbScheduleCustom.Name = "rbScheduleCustom"
		Me.rbScheduleCustom.Size = New System.Drawing.Size(139, 24)
		Me.rbScheduleCustom.TabIndex = 1
		Me.rbScheduleCustom.Text = "Use custom &schedule"
		'
		'rbScheduleGlobal
		'
		Me.rbScheduleGlobal.Location = New System.Drawing.Point(12, 22)
		Me.rbScheduleGlobal.Name = "rbScheduleGlobal"
		Me.rbScheduleGlobal.Size = New System.Drawing.Size(204, 24)
		Me.rbScheduleGlobal.TabIndex = 0
		Me.rbScheduleGlobal.Text = "Use &global schedule (Default)"
		'
		'pgbID3Tags
		'
		Me.pgbID3Tags.Controls.Add(Me.cbxRenameFilesToMatchItemTitle)
		Me.pgbID3Tags.Controls.Add(Me.cbxChangeGenre)
		Me.pgbID3Tags.Controls.Add(Me.gbGenreOptions)
		Me.pgbID3Tags.Location = New System.Drawing.Point(235, 32)
		Me.pgbID3Tags.Name = "pgbID3Tags"
		Me.pgbID3Tags.Size = New System.Drawing.Size(435, 250)
		Me.pgbID3Tags.TabIndex = 29
		Me.pgbID3Tags.TabStop = False
		Me.pgbID3Tags.Text = "ID3 Tags"
		'
		'cbxRenameFilesToMatchItemTitle
		'
		Me.cbxRenameFilesToMatchItemTitle.AutoSize = True
		Me.cbxRenameFilesToMatchItemTitle.Location = New System.Drawing.Point(12, 123)
		Me.cbxRenameFilesToMatchItemTitle.Name = "cbxRenameFilesToMatchItemTitle"
		Me.cbxRenameFilesToMatchItemTitle.Size = New System.Drawing.Size(249, 17)
		Me.cbxRenameFilesToMatchItemTitle.TabIndex = 30
		Me.cbxRenameFilesToMatchItemTitle.Text = "Rename files using item title (first 60 characters)"
		Me.cbxRenameFilesToMatchItemTitle.UseVisualStyleBackColor = True
		'
		'cbxChangeGenre
		'
		Me.cbxChangeGenre.AutoSize = True
		Me.cbxChangeGenre.Location = New System.Drawing.Point(12, 22)
		Me.cbxChangeGenre.Name = "cbxChangeGenre"
		Me.cbxChangeGenre.Size = New System.Drawing.Size(146, 17)
		Me.cbxChangeGenre.TabIndex = 29
		Me.cbxChangeGenre.Text = "Change &genre ID3 tag to:"
		Me.cbxChangeGenre.UseVisualStyleBackColor = True
		'
		'gbGenreOptions
		'
		Me.gbGenreOptions.Controls.Add(Me.txtCustomGenre)
		Me.gbGenreOptions.Controls.Add(Me.rbUseFeedForGenre)
		Me.gbGenreOptions.Controls.Add(Me.rbUseCustomGenre)
		Me.gbGenreOptions.Enabled = False
		Me.gbGenreOptions.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.gbGenreOptions.Location = New System.Drawing.Point(12, 38)
		Me.gbGenreOptions.Name = "gbGenreOptions"
		Me.gbGenreOptions.Size = New System.Drawing.Size(316, 72)
		Me.gbGenreOptions.TabIndex = 28
		Me.gbGenreOptions.TabStop = False
		'
		'txtCustomGenre
		'
		Me.txtCustomGenre.Location = New System.Drawing.Point(88, 43)
		Me.txtCustomGenre.Name = "txtCustomGenre"
		Me.txtCustomGenre.Size = New System.Drawing.Size(207, 20)
		Me.txtCustomGenre.TabIndex = 5
		'
		'rbUseFeedForGenre
		'
		Me.rbUseFeedForGenre.Checked = True
		Me.rbUseFeedForGenre.Location = New System.Drawing.Point(6, 10)
		Me.rbUseFeedForGenre.Name = "rbUseFeedForGenre"
		Me.rbUseFeedForGenre.Size = New System.Drawing.Size(114, 24)
		Me.rbUseFeedForGenre.TabIndex = 3
		Me.rbUseFeedForGenre.TabStop = True
		Me.rbUseFeedForGenre.Text = "&match feed title."
		'
		'rbUseCustomGenre
		'
		Me.rbUseCustomGenre.Location = New System.Drawing.Point(6, 40)
		Me.rbUseCustomGenre.Name = "rbUseCustomGenre"
		Me.rbUseCustomGenre.Size = New System.Drawing.Size(89, 24)
		Me.rbUseCustomGenre.TabIndex = 4
		Me.rbUseCustomGenre.Text = "c&ustom tag"
		'
		'btnClose
		'
		Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnClose.Location = New System.Drawing.Point(595, 288)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(75, 23)
		Me.btnClose.TabIndex = 31
		Me.btnClose.Text = "Close"
		Me.btnClose.UseVisualStyleBackColor = True
		'
		'tvFeeds
		'
		Me.tvFeeds.ContextMenuStrip = Me.cmTVFeeds
		Me.tvFeeds.ImageIndex = 0
		Me.tvFeeds.ImageList = Me.ilTVFeeds
		Me.tvFeeds.Location = New System.Drawing.Point(5, 4)
		Me.tvFeeds.Name = "tvFeeds"
		Me.tvFeeds.SelectedImageIndex = 0
		Me.tvFeeds.Size = New System.Drawing.Size(215, 278)
		Me.tvFeeds.StateImageList = Me.ilTVFeeds
		Me.tvFeeds.TabIndex = 32
		'
		'cmTVFeeds
		'
		Me.cmTVFeeds.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmExpandAll, Me.cmCollapseAll})
		Me.cmTVFeeds.Name = "cmTVFeeds"
		Me.cmTVFeeds.Size = New System.Drawing.Size(129, 48)
		'
		'cmExpandAll
		'
		Me.cmExpandAll.Name = "cmExpandAll"
		Me.cmExpandAll.Size = New System.Drawing.Size(128, 22)
		Me.cmExpandAll.Text = "Expand All"
		'
		'cmCollapseAll
		'
		Me.cmCollapseAll.Name = "cmCollapseAll"
		Me.cmCollapseAll.Size = New System.Drawing.Size(128, 22)
		Me.cmCollapseAll.Text = "Collapse All"
		'
		'ilTVFeeds
		'
		Me.ilTVFeeds.ImageStream = CType(resources.GetObject("ilTVFeeds.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ilTVFeeds.TransparentColor = System.Drawing.Color.Transparent
		Me.ilTVFeeds.Images.SetKeyName(0, "")
		Me.ilTVFeeds.Images.SetKeyName(1, "")
		Me.ilTVFeeds.Images.SetKeyName(2, "")
		Me.ilTVFeeds.Images.SetKeyName(3, "")
		Me.ilTVFeeds.Images.SetKeyName(4, "")
		Me.ilTVFeeds.Images.SetKeyName(5, "")
		'
		'lblFeedOfInterest
		'
		Me.lblFeedOfInterest.AutoSize = True
		Me.lblFeedOfInterest.Location = New System.Drawing.Point(238, 9)
		Me.lblFeedOfInterest.Name = "lblFeedOfInterest"
		Me.lblFeedOfInterest.Size = New System.Drawing.Size(0, 13)
		Me.lblFeedOfInterest.TabIndex = 33
		'
		'FeedPreferencesPanel
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnClose
		Me.ClientSize = New System.Drawing.Size(677, 319)
		Me.Controls.Add(Me.lblFeedOfInterest)
		Me.Controls.Add(Me.tvFeeds)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.pgbGeneral)
		Me.Controls.Add(Me.pgbFeedCheckMode)
		Me.Controls.Add(Me.pgbAutoDelete)
		Me.Controls.Add(Me.pgbSchedule)
		Me.Controls.Add(Me.pgbID3Tags)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FeedPreferencesPanel"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.TabText = "Feed Preferences"
		Me.Text = "Feed Preferences"
		Me.pgbGeneral.ResumeLayout(False)
		Me.pgbGeneral.PerformLayout()
		Me.pgbFeedCheckMode.ResumeLayout(False)
		Me.pgbAutoDelete.ResumeLayout(False)
		Me.pgbAutoDelete.PerformLayout()
		CType(Me.nudKeepCount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudDeleteIntervalCount, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pgbSchedule.ResumeLayout(False)
		Me.gbCustomScheduleSettings.ResumeLayout(False)
		Me.gbCustomScheduleSettings.PerformLayout()
		Me.gbWeekDays.ResumeLayout(False)
		Me.gbWeekDays.PerformLayout()
		Me.gbFrequency.ResumeLayout(False)
		Me.gbFrequency.PerformLayout()
		CType(Me.nudScheduleIntervalCount, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pgbID3Tags.ResumeLayout(False)
		Me.pgbID3Tags.PerformLayout()
		Me.gbGenreOptions.ResumeLayout(False)
		Me.gbGenreOptions.PerformLayout()
		Me.cmTVFeeds.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnRestoreTitle As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtLocalDirectory As System.Windows.Forms.TextBox
    Friend WithEvents rbDoNotDownload As System.Windows.Forms.RadioButton
    Friend WithEvents rbDoDownload As System.Windows.Forms.RadioButton
    Friend WithEvents cbxRetainEnclosures As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbDeleteByTime As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeleteNever As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeleteByCount As System.Windows.Forms.RadioButton
    Friend WithEvents cboDeleteTimeInterval As System.Windows.Forms.ComboBox
    Friend WithEvents gbCustomScheduleSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents gbWeekDays As System.Windows.Forms.GroupBox
    Friend WithEvents cboScheduleWeekDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gbFrequency As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudScheduleIntervalCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents cboScheduleIntervalUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbScheduleOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbScheduleCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbScheduleGlobal As System.Windows.Forms.RadioButton
    Friend WithEvents gbGenreOptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomGenre As System.Windows.Forms.TextBox
    Friend WithEvents rbUseFeedForGenre As System.Windows.Forms.RadioButton
    Friend WithEvents rbUseCustomGenre As System.Windows.Forms.RadioButton
    Friend WithEvents pgbGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents pgbSchedule As System.Windows.Forms.GroupBox
    Friend WithEvents pgbID3Tags As System.Windows.Forms.GroupBox
    Friend WithEvents pgbFeedCheckMode As System.Windows.Forms.GroupBox
    Friend WithEvents pgbAutoDelete As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents nudDeleteIntervalCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudKeepCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbxChangeGenre As System.Windows.Forms.CheckBox
    Friend WithEvents dtpStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbxRenameFilesToMatchItemTitle As System.Windows.Forms.CheckBox
    Friend WithEvents tvFeeds As System.Windows.Forms.TreeView
    Friend WithEvents lblFeedOfInterest As System.Windows.Forms.Label
    Friend WithEvents cmTVFeeds As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmExpandAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCollapseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilTVFeeds As System.Windows.Forms.ImageList
#End Region
End Class
