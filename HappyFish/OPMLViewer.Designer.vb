<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OPMLViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OPMLViewer))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.gbOPMLInfo = New System.Windows.Forms.GroupBox
        Me.txtDirectoryInfo = New System.Windows.Forms.TextBox
        Me.gbOPMLContents = New System.Windows.Forms.GroupBox
        Me.tvOPML = New System.Windows.Forms.TreeView
        Me.cmTVOPML = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmExpandAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmCollapseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAddFeeds = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.lblWorkingText = New System.Windows.Forms.Label
        Me.lblWorkingGIF = New System.Windows.Forms.Label
        Me.lblOPMLStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.gbOPMLInfo.SuspendLayout()
        Me.gbOPMLContents.SuspendLayout()
        Me.cmTVOPML.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(299, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Provide a URL below or browse to a local file then press view."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Source:"
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.Location = New System.Drawing.Point(62, 29)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(192, 20)
        Me.txtFilePath.TabIndex = 2
        '
        'gbOPMLInfo
        '
        Me.gbOPMLInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOPMLInfo.Controls.Add(Me.txtDirectoryInfo)
        Me.gbOPMLInfo.Location = New System.Drawing.Point(12, 55)
        Me.gbOPMLInfo.Name = "gbOPMLInfo"
        Me.gbOPMLInfo.Size = New System.Drawing.Size(404, 89)
        Me.gbOPMLInfo.TabIndex = 3
        Me.gbOPMLInfo.TabStop = False
        Me.gbOPMLInfo.Text = "OPML Info:"
        '
        'txtDirectoryInfo
        '
        Me.txtDirectoryInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDirectoryInfo.Location = New System.Drawing.Point(3, 16)
        Me.txtDirectoryInfo.Multiline = True
        Me.txtDirectoryInfo.Name = "txtDirectoryInfo"
        Me.txtDirectoryInfo.Size = New System.Drawing.Size(398, 70)
        Me.txtDirectoryInfo.TabIndex = 0
        '
        'gbOPMLContents
        '
        Me.gbOPMLContents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOPMLContents.Controls.Add(Me.tvOPML)
        Me.gbOPMLContents.Location = New System.Drawing.Point(12, 150)
        Me.gbOPMLContents.Name = "gbOPMLContents"
        Me.gbOPMLContents.Size = New System.Drawing.Size(404, 173)
        Me.gbOPMLContents.TabIndex = 4
        Me.gbOPMLContents.TabStop = False
        Me.gbOPMLContents.Text = "Contents:"
        '
        'tvOPML
        '
        Me.tvOPML.ContextMenuStrip = Me.cmTVOPML
        Me.tvOPML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvOPML.Location = New System.Drawing.Point(3, 16)
        Me.tvOPML.Name = "tvOPML"
        Me.tvOPML.Size = New System.Drawing.Size(398, 154)
        Me.tvOPML.TabIndex = 0
        '
        'cmTVOPML
        '
        Me.cmTVOPML.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmExpandAll, Me.cmCollapseAll, Me.ToolStripSeparator2, Me.cmSelectAll, Me.cmSelectNone})
        Me.cmTVOPML.Name = "cmTVOPML"
        Me.cmTVOPML.Size = New System.Drawing.Size(138, 98)
        '
        'cmExpandAll
        '
        Me.cmExpandAll.Name = "cmExpandAll"
        Me.cmExpandAll.Size = New System.Drawing.Size(137, 22)
        Me.cmExpandAll.Text = "Expand All"
        '
        'cmCollapseAll
        '
        Me.cmCollapseAll.Name = "cmCollapseAll"
        Me.cmCollapseAll.Size = New System.Drawing.Size(137, 22)
        Me.cmCollapseAll.Text = "Collapse All"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(134, 6)
        '
        'cmSelectAll
        '
        Me.cmSelectAll.Name = "cmSelectAll"
        Me.cmSelectAll.Size = New System.Drawing.Size(137, 22)
        Me.cmSelectAll.Text = "Select All"
        '
        'cmSelectNone
        '
        Me.cmSelectNone.Name = "cmSelectNone"
        Me.cmSelectNone.Size = New System.Drawing.Size(137, 22)
        Me.cmSelectNone.Text = "Select None"
        '
        'btnAddFeeds
        '
        Me.btnAddFeeds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddFeeds.AutoSize = True
        Me.btnAddFeeds.Location = New System.Drawing.Point(12, 329)
        Me.btnAddFeeds.Name = "btnAddFeeds"
        Me.btnAddFeeds.Size = New System.Drawing.Size(113, 23)
        Me.btnAddFeeds.TabIndex = 5
        Me.btnAddFeeds.Text = "Add Selected Feeds"
        Me.btnAddFeeds.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSize = True
        Me.btnClose.Location = New System.Drawing.Point(338, 329)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(78, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close Viewer"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Location = New System.Drawing.Point(260, 27)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnView.Location = New System.Drawing.Point(341, 27)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 8
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'lblWorkingText
        '
        Me.lblWorkingText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWorkingText.AutoSize = True
        Me.lblWorkingText.Location = New System.Drawing.Point(131, 329)
        Me.lblWorkingText.Name = "lblWorkingText"
        Me.lblWorkingText.Size = New System.Drawing.Size(56, 13)
        Me.lblWorkingText.TabIndex = 9
        Me.lblWorkingText.Text = "Working..."
        Me.lblWorkingText.Visible = False
        '
        'lblWorkingGIF
        '
        Me.lblWorkingGIF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWorkingGIF.Image = CType(resources.GetObject("lblWorkingGIF.Image"), System.Drawing.Image)
        Me.lblWorkingGIF.Location = New System.Drawing.Point(185, 329)
        Me.lblWorkingGIF.Name = "lblWorkingGIF"
        Me.lblWorkingGIF.Size = New System.Drawing.Size(29, 18)
        Me.lblWorkingGIF.TabIndex = 9
        Me.lblWorkingGIF.Visible = False
        '
        'lblOPMLStatus
        '
        Me.lblOPMLStatus.Name = "lblOPMLStatus"
        Me.lblOPMLStatus.Size = New System.Drawing.Size(39, 17)
        Me.lblOPMLStatus.Text = "Ready"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblOPMLStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 421)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(493, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'OPMLViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 443)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblWorkingGIF)
        Me.Controls.Add(Me.lblWorkingText)
        Me.Controls.Add(Me.btnAddFeeds)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.gbOPMLContents)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.gbOPMLInfo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(410, 340)
        Me.Name = "OPMLViewer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TabText = "OPML Viewer"
        Me.Text = "OPML Viewer"
        Me.gbOPMLInfo.ResumeLayout(False)
        Me.gbOPMLInfo.PerformLayout()
        Me.gbOPMLContents.ResumeLayout(False)
        Me.cmTVOPML.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents gbOPMLInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtDirectoryInfo As System.Windows.Forms.TextBox
    Friend WithEvents gbOPMLContents As System.Windows.Forms.GroupBox
    Friend WithEvents tvOPML As System.Windows.Forms.TreeView
    Friend WithEvents btnAddFeeds As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents lblWorkingText As System.Windows.Forms.Label
    Friend WithEvents cmTVOPML As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmExpandAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCollapseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblWorkingGIF As System.Windows.Forms.Label
    Friend WithEvents cmSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblOPMLStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
End Class
