<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DevicesPanel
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.pgbIPodSettings = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbGenrePlaylist = New System.Windows.Forms.RadioButton
        Me.rbFeedPlaylist = New System.Windows.Forms.RadioButton
        Me.cbxDeleteOneStaredFiles = New System.Windows.Forms.CheckBox
        Me.cbxAutoSyncIPod = New System.Windows.Forms.CheckBox
        Me.btnDeleteIPod = New System.Windows.Forms.Button
        Me.cbxCreateIPodPlaylists = New System.Windows.Forms.CheckBox
        Me.cboIPodEncoding = New System.Windows.Forms.ComboBox
        Me.cbxReencodeIPodFiles = New System.Windows.Forms.CheckBox
        Me.pgbIPodSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(385, 213)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(304, 213)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'pgbIPodSettings
        '
        Me.pgbIPodSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbIPodSettings.Controls.Add(Me.Label1)
        Me.pgbIPodSettings.Controls.Add(Me.rbGenrePlaylist)
        Me.pgbIPodSettings.Controls.Add(Me.rbFeedPlaylist)
        Me.pgbIPodSettings.Controls.Add(Me.cbxDeleteOneStaredFiles)
        Me.pgbIPodSettings.Controls.Add(Me.cbxAutoSyncIPod)
        Me.pgbIPodSettings.Controls.Add(Me.btnDeleteIPod)
        Me.pgbIPodSettings.Controls.Add(Me.cbxCreateIPodPlaylists)
        Me.pgbIPodSettings.Controls.Add(Me.cboIPodEncoding)
        Me.pgbIPodSettings.Controls.Add(Me.cbxReencodeIPodFiles)
        Me.pgbIPodSettings.Location = New System.Drawing.Point(12, 4)
        Me.pgbIPodSettings.Name = "pgbIPodSettings"
        Me.pgbIPodSettings.Size = New System.Drawing.Size(446, 205)
        Me.pgbIPodSettings.TabIndex = 8
        Me.pgbIPodSettings.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 39)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "(Note: This option only applies to files placed on the device by HappyFish." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The comment column must be enabled in th" & _
            "e iTunes interface for this feature" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to work properly.)"
        '
        'rbGenrePlaylist
        '
        Me.rbGenrePlaylist.AutoSize = True
        Me.rbGenrePlaylist.Location = New System.Drawing.Point(111, 65)
        Me.rbGenrePlaylist.Name = "rbGenrePlaylist"
        Me.rbGenrePlaylist.Size = New System.Drawing.Size(54, 17)
        Me.rbGenrePlaylist.TabIndex = 28
        Me.rbGenrePlaylist.Text = "Genre"
        Me.rbGenrePlaylist.UseVisualStyleBackColor = True
        '
        'rbFeedPlaylist
        '
        Me.rbFeedPlaylist.AutoSize = True
        Me.rbFeedPlaylist.Checked = True
        Me.rbFeedPlaylist.Location = New System.Drawing.Point(33, 65)
        Me.rbFeedPlaylist.Name = "rbFeedPlaylist"
        Me.rbFeedPlaylist.Size = New System.Drawing.Size(72, 17)
        Me.rbFeedPlaylist.TabIndex = 27
        Me.rbFeedPlaylist.TabStop = True
        Me.rbFeedPlaylist.Text = "Feed Title"
        Me.rbFeedPlaylist.UseVisualStyleBackColor = True
        '
        'cbxDeleteOneStaredFiles
        '
        Me.cbxDeleteOneStaredFiles.AutoSize = True
        Me.cbxDeleteOneStaredFiles.Location = New System.Drawing.Point(9, 88)
        Me.cbxDeleteOneStaredFiles.Name = "cbxDeleteOneStaredFiles"
        Me.cbxDeleteOneStaredFiles.Size = New System.Drawing.Size(375, 17)
        Me.cbxDeleteOneStaredFiles.TabIndex = 25
        Me.cbxDeleteOneStaredFiles.Text = "Remove files from my iPod synced by HappyFish that I rate 1 star."
        Me.cbxDeleteOneStaredFiles.UseVisualStyleBackColor = True
        '
        'cbxAutoSyncIPod
        '
        Me.cbxAutoSyncIPod.AutoSize = True
        Me.cbxAutoSyncIPod.Location = New System.Drawing.Point(9, 19)
        Me.cbxAutoSyncIPod.Name = "cbxAutoSyncIPod"
        Me.cbxAutoSyncIPod.Size = New System.Drawing.Size(332, 17)
        Me.cbxAutoSyncIPod.TabIndex = 24
        Me.cbxAutoSyncIPod.Text = "Automatically s&ynchronize this device when it becomes available."
        '
        'btnDeleteIPod
        '
        Me.btnDeleteIPod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteIPod.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteIPod.Location = New System.Drawing.Point(302, 176)
        Me.btnDeleteIPod.Name = "btnDeleteIPod"
        Me.btnDeleteIPod.Size = New System.Drawing.Size(137, 23)
        Me.btnDeleteIPod.TabIndex = 23
        Me.btnDeleteIPod.Text = "&Delete Association"
        '
        'cbxCreateIPodPlaylists
        '
        Me.cbxCreateIPodPlaylists.AutoSize = True
        Me.cbxCreateIPodPlaylists.Location = New System.Drawing.Point(9, 42)
        Me.cbxCreateIPodPlaylists.Name = "cbxCreateIPodPlaylists"
        Me.cbxCreateIPodPlaylists.Size = New System.Drawing.Size(271, 17)
        Me.cbxCreateIPodPlaylists.TabIndex = 20
        Me.cbxCreateIPodPlaylists.Text = "Create Feed playlists for audio &enclosures based on:"
        Me.cbxCreateIPodPlaylists.UseVisualStyleBackColor = False
        '
        'cboIPodEncoding
        '
        Me.cboIPodEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPodEncoding.Enabled = False
        Me.cboIPodEncoding.Location = New System.Drawing.Point(143, 154)
        Me.cboIPodEncoding.Name = "cboIPodEncoding"
        Me.cboIPodEncoding.Size = New System.Drawing.Size(121, 21)
        Me.cboIPodEncoding.TabIndex = 22
        '
        'cbxReencodeIPodFiles
        '
        Me.cbxReencodeIPodFiles.AutoSize = True
        Me.cbxReencodeIPodFiles.Location = New System.Drawing.Point(9, 156)
        Me.cbxReencodeIPodFiles.Name = "cbxReencodeIPodFiles"
        Me.cbxReencodeIPodFiles.Size = New System.Drawing.Size(128, 17)
        Me.cbxReencodeIPodFiles.TabIndex = 21
        Me.cbxReencodeIPodFiles.Text = "Reencode files u&sing:"
        '
        'DevicesPanel
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(469, 244)
        Me.Controls.Add(Me.pgbIPodSettings)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DevicesPanel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "iPod Settings"
        Me.pgbIPodSettings.ResumeLayout(False)
        Me.pgbIPodSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pgbIPodSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbGenrePlaylist As System.Windows.Forms.RadioButton
    Friend WithEvents rbFeedPlaylist As System.Windows.Forms.RadioButton
    Friend WithEvents cbxDeleteOneStaredFiles As System.Windows.Forms.CheckBox
    Friend WithEvents cbxAutoSyncIPod As System.Windows.Forms.CheckBox
    Friend WithEvents btnDeleteIPod As System.Windows.Forms.Button
    Friend WithEvents cbxCreateIPodPlaylists As System.Windows.Forms.CheckBox
    Friend WithEvents cboIPodEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents cbxReencodeIPodFiles As System.Windows.Forms.CheckBox
End Class
