<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DownloadMonitorPanel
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
        Dim GlacialColumn1 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlacialColumn2 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlacialColumn3 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlacialColumn4 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DownloadMonitorPanel))
        Me.glvDownloads = New GlacialComponents.Controls.GlacialList
        Me.cmDownloads = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.tsDownloads = New System.Windows.Forms.ToolStrip
        Me.btnCancelAll = New System.Windows.Forms.ToolStripButton
        Me.btnCancelSelected = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.btnResumePartialDownloads = New System.Windows.Forms.ToolStripButton
        Me.btnResumeCanceledDownloads = New System.Windows.Forms.ToolStripButton
        Me.ilIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbOptions = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmiShowCompetedDownloads = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbClearCompletedDownloads = New System.Windows.Forms.ToolStripButton
        Me.cmDownloads.SuspendLayout()
        Me.tsDownloads.SuspendLayout()
        Me.SuspendLayout()
        '
        'glvDownloads
        '
        Me.glvDownloads.AllowColumnResize = True
        Me.glvDownloads.AllowMultiselect = False
        Me.glvDownloads.AlternateBackground = System.Drawing.Color.WhiteSmoke
        Me.glvDownloads.AlternatingColors = True
        Me.glvDownloads.AutoHeight = True
        Me.glvDownloads.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.glvDownloads.BackgroundStretchToFit = True
        GlacialColumn1.ActivatedEmbeddedType = GlacialComponents.Controls.GLActivatedEmbeddedTypes.None
        GlacialColumn1.CheckBoxes = True
        GlacialColumn1.ImageIndex = -1
        GlacialColumn1.Name = "colFeed"
        GlacialColumn1.NumericSort = False
        GlacialColumn1.Text = "Feed"
        GlacialColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        GlacialColumn1.Width = 150
        GlacialColumn2.ActivatedEmbeddedType = GlacialComponents.Controls.GLActivatedEmbeddedTypes.None
        GlacialColumn2.CheckBoxes = False
        GlacialColumn2.ImageIndex = -1
        GlacialColumn2.Name = "colItemTitle"
        GlacialColumn2.NumericSort = False
        GlacialColumn2.Text = "Title"
        GlacialColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        GlacialColumn2.Width = 150
        GlacialColumn3.ActivatedEmbeddedType = GlacialComponents.Controls.GLActivatedEmbeddedTypes.None
        GlacialColumn3.CheckBoxes = False
        GlacialColumn3.ImageIndex = -1
        GlacialColumn3.Name = "colProgress"
        GlacialColumn3.NumericSort = False
        GlacialColumn3.Text = "Download Progress"
        GlacialColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        GlacialColumn3.Width = 150
        GlacialColumn4.ActivatedEmbeddedType = GlacialComponents.Controls.GLActivatedEmbeddedTypes.None
        GlacialColumn4.CheckBoxes = False
        GlacialColumn4.ImageIndex = -1
        GlacialColumn4.Name = "colStatus"
        GlacialColumn4.NumericSort = False
        GlacialColumn4.Text = "Status"
        GlacialColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        GlacialColumn4.Width = 100
        Me.glvDownloads.Columns.AddRange(New GlacialComponents.Controls.GLColumn() {GlacialColumn1, GlacialColumn2, GlacialColumn3, GlacialColumn4})
        Me.glvDownloads.ContextMenuStrip = Me.cmDownloads
        Me.glvDownloads.ControlStyle = GlacialComponents.Controls.GLControlStyles.XP
        Me.glvDownloads.Dock = System.Windows.Forms.DockStyle.Fill
        Me.glvDownloads.FullRowSelect = True
        Me.glvDownloads.GridColor = System.Drawing.Color.LightGray
        Me.glvDownloads.GridLines = GlacialComponents.Controls.GLGridLines.gridBoth
        Me.glvDownloads.GridLineStyle = GlacialComponents.Controls.GLGridLineStyles.gridNone
        Me.glvDownloads.GridTypes = GlacialComponents.Controls.GLGridTypes.gridNormal
        Me.glvDownloads.HeaderHeight = 18
        Me.glvDownloads.HeaderVisible = True
        Me.glvDownloads.HeaderWordWrap = False
        Me.glvDownloads.HotColumnTracking = False
        Me.glvDownloads.HotItemTracking = False
        Me.glvDownloads.HotTrackingColor = System.Drawing.Color.LightGray
        Me.glvDownloads.HoverEvents = False
        Me.glvDownloads.HoverTime = 1
        Me.glvDownloads.ImageList = Nothing
        Me.glvDownloads.ItemHeight = 17
        Me.glvDownloads.ItemWordWrap = False
        Me.glvDownloads.Location = New System.Drawing.Point(0, 25)
        Me.glvDownloads.Name = "glvDownloads"
        Me.glvDownloads.Selectable = True
        Me.glvDownloads.SelectedTextColor = System.Drawing.Color.White
        Me.glvDownloads.SelectionColor = System.Drawing.Color.DarkBlue
        Me.glvDownloads.ShowBorder = True
        Me.glvDownloads.ShowFocusRect = False
        Me.glvDownloads.Size = New System.Drawing.Size(555, 254)
        Me.glvDownloads.SortType = GlacialComponents.Controls.SortTypes.InsertionSort
        Me.glvDownloads.SuperFlatHeaderColor = System.Drawing.Color.White
        Me.glvDownloads.TabIndex = 6
        Me.glvDownloads.Text = "GlacialList1"
        '
        'cmDownloads
        '
        Me.cmDownloads.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCancel, Me.ToolStripSeparator1, Me.tsmiSelectAll, Me.tsmiSelectNone})
        Me.cmDownloads.Name = "cmDownloads"
        Me.cmDownloads.Size = New System.Drawing.Size(222, 76)
        '
        'tsmiCancel
        '
        Me.tsmiCancel.Image = CType(resources.GetObject("tsmiCancel.Image"), System.Drawing.Image)
        Me.tsmiCancel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiCancel.Name = "tsmiCancel"
        Me.tsmiCancel.Size = New System.Drawing.Size(221, 22)
        Me.tsmiCancel.Text = "Cancel Checked Downloads"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(218, 6)
        '
        'tsmiSelectAll
        '
        Me.tsmiSelectAll.Image = CType(resources.GetObject("tsmiSelectAll.Image"), System.Drawing.Image)
        Me.tsmiSelectAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiSelectAll.Name = "tsmiSelectAll"
        Me.tsmiSelectAll.Size = New System.Drawing.Size(221, 22)
        Me.tsmiSelectAll.Text = "Select All"
        '
        'tsmiSelectNone
        '
        Me.tsmiSelectNone.Image = CType(resources.GetObject("tsmiSelectNone.Image"), System.Drawing.Image)
        Me.tsmiSelectNone.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiSelectNone.Name = "tsmiSelectNone"
        Me.tsmiSelectNone.Size = New System.Drawing.Size(221, 22)
        Me.tsmiSelectNone.Text = "Select None"
        '
        'tsDownloads
        '
        Me.tsDownloads.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDownloads.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCancelAll, Me.btnCancelSelected, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.btnResumePartialDownloads, Me.btnResumeCanceledDownloads, Me.ToolStripSeparator3, Me.tsbClearCompletedDownloads, Me.tsbOptions})
        Me.tsDownloads.Location = New System.Drawing.Point(0, 0)
        Me.tsDownloads.Name = "tsDownloads"
        Me.tsDownloads.Size = New System.Drawing.Size(555, 25)
        Me.tsDownloads.TabIndex = 7
        Me.tsDownloads.Text = "ToolStrip1"
        '
        'btnCancelAll
        '
        Me.btnCancelAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelAll.Name = "btnCancelAll"
        Me.btnCancelAll.Size = New System.Drawing.Size(64, 22)
        Me.btnCancelAll.Text = "Cancel All"
        '
        'btnCancelSelected
        '
        Me.btnCancelSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelSelected.Name = "btnCancelSelected"
        Me.btnCancelSelected.Size = New System.Drawing.Size(94, 22)
        Me.btnCancelSelected.Text = "Cancel Selected"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripLabel1.Text = "Resume:"
        '
        'btnResumePartialDownloads
        '
        Me.btnResumePartialDownloads.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnResumePartialDownloads.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnResumePartialDownloads.Name = "btnResumePartialDownloads"
        Me.btnResumePartialDownloads.Size = New System.Drawing.Size(42, 22)
        Me.btnResumePartialDownloads.Text = "Failed"
        '
        'btnResumeCanceledDownloads
        '
        Me.btnResumeCanceledDownloads.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnResumeCanceledDownloads.Image = CType(resources.GetObject("btnResumeCanceledDownloads.Image"), System.Drawing.Image)
        Me.btnResumeCanceledDownloads.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnResumeCanceledDownloads.Name = "btnResumeCanceledDownloads"
        Me.btnResumeCanceledDownloads.Size = New System.Drawing.Size(60, 22)
        Me.btnResumeCanceledDownloads.Text = "Canceled"
        '
        'ilIcon
        '
        Me.ilIcon.ImageStream = CType(resources.GetObject("ilIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.ilIcon.Images.SetKeyName(0, "download panel.png")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbOptions
        '
        Me.tsbOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiShowCompetedDownloads})
        Me.tsbOptions.Image = CType(resources.GetObject("tsbOptions.Image"), System.Drawing.Image)
        Me.tsbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOptions.Name = "tsbOptions"
        Me.tsbOptions.Size = New System.Drawing.Size(29, 22)
        Me.tsbOptions.Text = "Options"
        '
        'tsmiShowCompetedDownloads
        '
        Me.tsmiShowCompetedDownloads.CheckOnClick = True
        Me.tsmiShowCompetedDownloads.Name = "tsmiShowCompetedDownloads"
        Me.tsmiShowCompetedDownloads.Size = New System.Drawing.Size(224, 22)
        Me.tsmiShowCompetedDownloads.Text = "Show Competed Downloads"
        '
        'tsbClearCompletedDownloads
        '
        Me.tsbClearCompletedDownloads.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbClearCompletedDownloads.Image = CType(resources.GetObject("tsbClearCompletedDownloads.Image"), System.Drawing.Image)
        Me.tsbClearCompletedDownloads.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearCompletedDownloads.Name = "tsbClearCompletedDownloads"
        Me.tsbClearCompletedDownloads.Size = New System.Drawing.Size(100, 22)
        Me.tsbClearCompletedDownloads.Text = "Clear Completed"
        '
        'DownloadMonitorPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 279)
        Me.CloseButton = False
        Me.Controls.Add(Me.glvDownloads)
        Me.Controls.Add(Me.tsDownloads)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DownloadMonitorPanel"
        Me.TabText = "Downloads"
        Me.Text = "Downloads"
        Me.cmDownloads.ResumeLayout(False)
        Me.tsDownloads.ResumeLayout(False)
        Me.tsDownloads.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents glvDownloads As GlacialComponents.Controls.GlacialList
    Friend WithEvents cmDownloads As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsDownloads As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCancelAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnResumePartialDownloads As System.Windows.Forms.ToolStripButton
    Friend WithEvents ilIcon As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnResumeCanceledDownloads As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiShowCompetedDownloads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbClearCompletedDownloads As System.Windows.Forms.ToolStripButton

End Class
