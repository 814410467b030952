<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeedCheckResultDialog
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FeedCheckResultDialog))
        Me.ilImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnStayRelease = New System.Windows.Forms.Button
        Me.tmrDismiss = New System.Windows.Forms.Timer(Me.components)
        Me.lbNewFeedItems = New System.Windows.Forms.ListBox
        Me.tmrMove = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ilImages
        '
        Me.ilImages.ImageStream = CType(resources.GetObject("ilImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ilImages.Images.SetKeyName(0, "tack release.png")
        Me.ilImages.Images.SetKeyName(1, "tack stay.png")
        Me.ilImages.Images.SetKeyName(2, "tiny close x.png")
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Window
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ImageIndex = 2
        Me.btnClose.ImageList = Me.ilImages
        Me.btnClose.Location = New System.Drawing.Point(3, 43)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnClose.Size = New System.Drawing.Size(18, 18)
        Me.btnClose.TabIndex = 2
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnStayRelease
        '
        Me.btnStayRelease.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStayRelease.BackColor = System.Drawing.SystemColors.Window
        Me.btnStayRelease.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnStayRelease.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnStayRelease.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStayRelease.ImageIndex = 0
        Me.btnStayRelease.ImageList = Me.ilImages
        Me.btnStayRelease.Location = New System.Drawing.Point(3, 68)
        Me.btnStayRelease.Name = "btnStayRelease"
        Me.btnStayRelease.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnStayRelease.Size = New System.Drawing.Size(18, 18)
        Me.btnStayRelease.TabIndex = 3
        Me.btnStayRelease.UseVisualStyleBackColor = False
        '
        'tmrDismiss
        '
        Me.tmrDismiss.Enabled = True
        Me.tmrDismiss.Interval = 15000
        '
        'lbNewFeedItems
        '
        Me.lbNewFeedItems.FormattingEnabled = True
        Me.lbNewFeedItems.Location = New System.Drawing.Point(29, 4)
        Me.lbNewFeedItems.Name = "lbNewFeedItems"
        Me.lbNewFeedItems.Size = New System.Drawing.Size(316, 82)
        Me.lbNewFeedItems.TabIndex = 5
        '
        'tmrMove
        '
        '
        'FeedCheckResultDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(349, 90)
        Me.Controls.Add(Me.lbNewFeedItems)
        Me.Controls.Add(Me.btnStayRelease)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FeedCheckResultDialog"
        Me.ShowInTaskbar = False
        Me.Text = " "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ilImages As System.Windows.Forms.ImageList
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnStayRelease As System.Windows.Forms.Button
    Friend WithEvents tmrDismiss As System.Windows.Forms.Timer
    Friend WithEvents lbNewFeedItems As System.Windows.Forms.ListBox
    Friend WithEvents tmrMove As System.Windows.Forms.Timer
End Class
