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
        Me.cbxAutoSyncITLib = New System.Windows.Forms.CheckBox
        Me.btnDeleteITLib = New System.Windows.Forms.Button
        Me.cbxCreateITLibPlaylists = New System.Windows.Forms.CheckBox
        Me.cboITLibEncoding = New System.Windows.Forms.ComboBox
        Me.cbxReencodeITLibFiles = New System.Windows.Forms.CheckBox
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
        Me.pgbIPodSettings.Controls.Add(Me.cbxAutoSyncITLib)
        Me.pgbIPodSettings.Controls.Add(Me.btnDeleteITLib)
        Me.pgbIPodSettings.Controls.Add(Me.cbxCreateITLibPlaylists)
        Me.pgbIPodSettings.Controls.Add(Me.cboITLibEncoding)
        Me.pgbIPodSettings.Controls.Add(Me.cbxReencodeITLibFiles)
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
        Me.cbxDeleteOneStaredFiles.Text = "Remove files from my iTunes library synced by HappyFish that I rate 1 star."
        Me.cbxDeleteOneStaredFiles.UseVisualStyleBackColor = True
        '
        'cbxAutoSyncITLib
        '
        Me.cbxAutoSyncITLib.AutoSize = True
        Me.cbxAutoSyncITLib.Location = New System.Drawing.Point(9, 19)
        Me.cbxAutoSyncITLib.Name = "cbxAutoSyncITLib"
        Me.cbxAutoSyncITLib.Size = New System.Drawing.Size(332, 17)
        Me.cbxAutoSyncITLib.TabIndex = 24
        Me.cbxAutoSyncITLib.Text = "Automatically s&ynchronize this device when it becomes available."
        '
        'btnDeleteITLib
        '
        Me.btnDeleteITLib.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteITLib.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteITLib.Location = New System.Drawing.Point(302, 176)
        Me.btnDeleteITLib.Name = "btnDeleteITLib"
        Me.btnDeleteITLib.Size = New System.Drawing.Size(137, 23)
        Me.btnDeleteITLib.TabIndex = 23
        Me.btnDeleteITLib.Text = "&Delete Association"
        '
        'cbxCreateITLibPlaylists
        '
        Me.cbxCreateITLibPlaylists.AutoSize = True
        Me.cbxCreateITLibPlaylists.Location = New System.Drawing.Point(9, 42)
        Me.cbxCreateITLibPlaylists.Name = "cbxCreateITLibPlaylists"
        Me.cbxCreateITLibPlaylists.Size = New System.Drawing.Size(271, 17)
        Me.cbxCreateITLibPlaylists.TabIndex = 20
        Me.cbxCreateITLibPlaylists.Text = "Create Feed playlists for audio &enclosures based on:"
        Me.cbxCreateITLibPlaylists.UseVisualStyleBackColor = False
        '
        'cboITLibEncoding
        '
        Me.cboITLibEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITLibEncoding.Enabled = False
        Me.cboITLibEncoding.Location = New System.Drawing.Point(143, 154)
        Me.cboITLibEncoding.Name = "cboITLibEncoding"
        Me.cboITLibEncoding.Size = New System.Drawing.Size(121, 21)
        Me.cboITLibEncoding.TabIndex = 22
        '
        'cbxReencodeITLibFiles
        '
        Me.cbxReencodeITLibFiles.AutoSize = True
        Me.cbxReencodeITLibFiles.Location = New System.Drawing.Point(9, 156)
        Me.cbxReencodeITLibFiles.Name = "cbxReencodeITLibFiles"
        Me.cbxReencodeITLibFiles.Size = New System.Drawing.Size(128, 17)
        Me.cbxReencodeITLibFiles.TabIndex = 21
        Me.cbxReencodeITLibFiles.Text = "Reencode files u&sing:"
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
        Me.Text = "iTunes Library Settings"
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
    Friend WithEvents cbxAutoSyncITLib As System.Windows.Forms.CheckBox
    Friend WithEvents btnDeleteITLib As System.Windows.Forms.Button
    Friend WithEvents cbxCreateITLibPlaylists As System.Windows.Forms.CheckBox
    Friend WithEvents cboITLibEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents cbxReencodeITLibFiles As System.Windows.Forms.CheckBox
End Class
