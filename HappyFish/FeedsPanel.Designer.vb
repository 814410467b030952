Partial Class FeedsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tvFeeds = New System.Windows.Forms.TreeView
        Me.cmFeed = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCheckFeed = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRefreshFeed = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOpenInNewTab = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiFeedPreferences = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMoveToGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteFeed = New System.Windows.Forms.ToolStripMenuItem
        Me.cmFeed.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvFeeds
        '
        Me.tvFeeds.ContextMenuStrip = Me.cmFeed
        Me.tvFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFeeds.HideSelection = False
        Me.tvFeeds.Location = New System.Drawing.Point(0, 0)
        Me.tvFeeds.Name = "tvFeeds"
        Me.tvFeeds.Size = New System.Drawing.Size(220, 416)
        Me.tvFeeds.TabIndex = 0
        '
        'cmFeed
        '
        Me.cmFeed.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCheckFeed, Me.tsmiRefreshFeed, Me.tsmiOpenInNewTab, Me.tsmiFeedPreferences, Me.tsmiMoveToGroup, Me.tsmiDeleteFeed})
        Me.cmFeed.Name = "cmFeed"
        Me.cmFeed.Size = New System.Drawing.Size(181, 136)
        '
        'tsmiCheckFeed
        '
        Me.tsmiCheckFeed.Name = "tsmiCheckFeed"
        Me.tsmiCheckFeed.Size = New System.Drawing.Size(180, 22)
        Me.tsmiCheckFeed.Text = "Check Feed"
        '
        'tsmiRefreshFeed
        '
        Me.tsmiRefreshFeed.Name = "tsmiRefreshFeed"
        Me.tsmiRefreshFeed.Size = New System.Drawing.Size(180, 22)
        Me.tsmiRefreshFeed.Text = "Refresh Feed Items"
        '
        'tsmiOpenInNewTab
        '
        Me.tsmiOpenInNewTab.Name = "tsmiOpenInNewTab"
        Me.tsmiOpenInNewTab.Size = New System.Drawing.Size(180, 22)
        Me.tsmiOpenInNewTab.Text = "Open In New Tab"
        '
        'tsmiFeedPreferences
        '
        Me.tsmiFeedPreferences.Name = "tsmiFeedPreferences"
        Me.tsmiFeedPreferences.Size = New System.Drawing.Size(180, 22)
        Me.tsmiFeedPreferences.Text = "Feed Preferences..."
        '
        'tsmiMoveToGroup
        '
        Me.tsmiMoveToGroup.Name = "tsmiMoveToGroup"
        Me.tsmiMoveToGroup.Size = New System.Drawing.Size(180, 22)
        Me.tsmiMoveToGroup.Text = "Move To Group"
        '
        'tsmiDeleteFeed
        '
        Me.tsmiDeleteFeed.Name = "tsmiDeleteFeed"
        Me.tsmiDeleteFeed.Size = New System.Drawing.Size(180, 22)
        Me.tsmiDeleteFeed.Text = "Delete Feed"
        '
        'FeedsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(220, 416)
        Me.CloseButton = False
        Me.Controls.Add(Me.tvFeeds)
        Me.Name = "FeedsPanel"
        Me.TabText = "Feeds"
        Me.Text = "Feeds"
        Me.cmFeed.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tvFeeds As System.Windows.Forms.TreeView
    Friend WithEvents cmFeed As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCheckFeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRefreshFeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOpenInNewTab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFeedPreferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMoveToGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteFeed As System.Windows.Forms.ToolStripMenuItem
End Class
