<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ID3TagPrefs
    Inherits System.Windows.Forms.Form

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
        Me.pgbID3Tags = New System.Windows.Forms.GroupBox()
        Me.cbxRenameFilesToMatchItemTitle = New System.Windows.Forms.CheckBox()
        Me.cbxChangeGenre = New System.Windows.Forms.CheckBox()
        Me.txtCustomGenre = New System.Windows.Forms.TextBox()
        Me.rbUseFeedForGenre = New System.Windows.Forms.RadioButton()
        Me.rbUseCustomGenre = New System.Windows.Forms.RadioButton()
        Me.cbxTitle = New System.Windows.Forms.CheckBox()
        Me.cbxYear = New System.Windows.Forms.CheckBox()
        Me.cbxAlbum = New System.Windows.Forms.CheckBox()
        Me.cbxArtist = New System.Windows.Forms.CheckBox()
        Me.txtCustomTitle = New System.Windows.Forms.TextBox()
        Me.txtCustomArtist = New System.Windows.Forms.TextBox()
        Me.txtCustomAlbum = New System.Windows.Forms.TextBox()
        Me.txtCustomYear = New System.Windows.Forms.TextBox()
        Me.pgbID3Tags.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgbID3Tags
        '
        Me.pgbID3Tags.Controls.Add(Me.txtCustomYear)
        Me.pgbID3Tags.Controls.Add(Me.txtCustomAlbum)
        Me.pgbID3Tags.Controls.Add(Me.txtCustomArtist)
        Me.pgbID3Tags.Controls.Add(Me.txtCustomTitle)
        Me.pgbID3Tags.Controls.Add(Me.cbxArtist)
        Me.pgbID3Tags.Controls.Add(Me.cbxAlbum)
        Me.pgbID3Tags.Controls.Add(Me.cbxYear)
        Me.pgbID3Tags.Controls.Add(Me.cbxTitle)
        Me.pgbID3Tags.Controls.Add(Me.txtCustomGenre)
        Me.pgbID3Tags.Controls.Add(Me.cbxRenameFilesToMatchItemTitle)
        Me.pgbID3Tags.Controls.Add(Me.rbUseCustomGenre)
        Me.pgbID3Tags.Controls.Add(Me.rbUseFeedForGenre)
        Me.pgbID3Tags.Controls.Add(Me.cbxChangeGenre)
        Me.pgbID3Tags.Location = New System.Drawing.Point(46, 12)
        Me.pgbID3Tags.Name = "pgbID3Tags"
        Me.pgbID3Tags.Size = New System.Drawing.Size(435, 250)
        Me.pgbID3Tags.TabIndex = 30
        Me.pgbID3Tags.TabStop = False
        Me.pgbID3Tags.Text = "ID3 Tags"
        '
        'cbxRenameFilesToMatchItemTitle
        '
        Me.cbxRenameFilesToMatchItemTitle.AutoSize = True
        Me.cbxRenameFilesToMatchItemTitle.Location = New System.Drawing.Point(12, 197)
        Me.cbxRenameFilesToMatchItemTitle.Name = "cbxRenameFilesToMatchItemTitle"
        Me.cbxRenameFilesToMatchItemTitle.Size = New System.Drawing.Size(249, 17)
        Me.cbxRenameFilesToMatchItemTitle.TabIndex = 30
        Me.cbxRenameFilesToMatchItemTitle.Text = "Rename files using item title (first 60 characters)"
        Me.cbxRenameFilesToMatchItemTitle.UseVisualStyleBackColor = True
        '
        'cbxChangeGenre
        '
        Me.cbxChangeGenre.AutoSize = True
        Me.cbxChangeGenre.Location = New System.Drawing.Point(12, 123)
        Me.cbxChangeGenre.Name = "cbxChangeGenre"
        Me.cbxChangeGenre.Size = New System.Drawing.Size(55, 17)
        Me.cbxChangeGenre.TabIndex = 29
        Me.cbxChangeGenre.Text = "Genre"
        Me.cbxChangeGenre.UseVisualStyleBackColor = True
        '
        'txtCustomGenre
        '
        Me.txtCustomGenre.Location = New System.Drawing.Point(86, 146)
        Me.txtCustomGenre.Name = "txtCustomGenre"
        Me.txtCustomGenre.Size = New System.Drawing.Size(340, 20)
        Me.txtCustomGenre.TabIndex = 5
        '
        'rbUseFeedForGenre
        '
        Me.rbUseFeedForGenre.AutoSize = True
        Me.rbUseFeedForGenre.Checked = True
        Me.rbUseFeedForGenre.Location = New System.Drawing.Point(86, 123)
        Me.rbUseFeedForGenre.Name = "rbUseFeedForGenre"
        Me.rbUseFeedForGenre.Size = New System.Drawing.Size(100, 17)
        Me.rbUseFeedForGenre.TabIndex = 3
        Me.rbUseFeedForGenre.TabStop = True
        Me.rbUseFeedForGenre.Text = "&match feed title."
        '
        'rbUseCustomGenre
        '
        Me.rbUseCustomGenre.AutoSize = True
        Me.rbUseCustomGenre.Location = New System.Drawing.Point(192, 123)
        Me.rbUseCustomGenre.Name = "rbUseCustomGenre"
        Me.rbUseCustomGenre.Size = New System.Drawing.Size(77, 17)
        Me.rbUseCustomGenre.TabIndex = 4
        Me.rbUseCustomGenre.Text = "c&ustom tag"
        '
        'cbxTitle
        '
        Me.cbxTitle.AutoSize = True
        Me.cbxTitle.Location = New System.Drawing.Point(12, 19)
        Me.cbxTitle.Name = "cbxTitle"
        Me.cbxTitle.Size = New System.Drawing.Size(46, 17)
        Me.cbxTitle.TabIndex = 31
        Me.cbxTitle.Text = "Title"
        Me.cbxTitle.UseVisualStyleBackColor = True
        '
        'cbxYear
        '
        Me.cbxYear.AutoSize = True
        Me.cbxYear.Location = New System.Drawing.Point(12, 97)
        Me.cbxYear.Name = "cbxYear"
        Me.cbxYear.Size = New System.Drawing.Size(48, 17)
        Me.cbxYear.TabIndex = 32
        Me.cbxYear.Text = "Year"
        Me.cbxYear.UseVisualStyleBackColor = True
        '
        'cbxAlbum
        '
        Me.cbxAlbum.AutoSize = True
        Me.cbxAlbum.Location = New System.Drawing.Point(12, 71)
        Me.cbxAlbum.Name = "cbxAlbum"
        Me.cbxAlbum.Size = New System.Drawing.Size(55, 17)
        Me.cbxAlbum.TabIndex = 33
        Me.cbxAlbum.Text = "Album"
        Me.cbxAlbum.UseVisualStyleBackColor = True
        '
        'cbxArtist
        '
        Me.cbxArtist.AutoSize = True
        Me.cbxArtist.Location = New System.Drawing.Point(12, 45)
        Me.cbxArtist.Name = "cbxArtist"
        Me.cbxArtist.Size = New System.Drawing.Size(49, 17)
        Me.cbxArtist.TabIndex = 34
        Me.cbxArtist.Text = "Artist"
        Me.cbxArtist.UseVisualStyleBackColor = True
        '
        'txtCustomTitle
        '
        Me.txtCustomTitle.Location = New System.Drawing.Point(86, 17)
        Me.txtCustomTitle.Name = "txtCustomTitle"
        Me.txtCustomTitle.Size = New System.Drawing.Size(340, 20)
        Me.txtCustomTitle.TabIndex = 35
        '
        'txtCustomArtist
        '
        Me.txtCustomArtist.Location = New System.Drawing.Point(86, 43)
        Me.txtCustomArtist.Name = "txtCustomArtist"
        Me.txtCustomArtist.Size = New System.Drawing.Size(340, 20)
        Me.txtCustomArtist.TabIndex = 36
        '
        'txtCustomAlbum
        '
        Me.txtCustomAlbum.Location = New System.Drawing.Point(86, 69)
        Me.txtCustomAlbum.Name = "txtCustomAlbum"
        Me.txtCustomAlbum.Size = New System.Drawing.Size(340, 20)
        Me.txtCustomAlbum.TabIndex = 37
        '
        'txtCustomYear
        '
        Me.txtCustomYear.Location = New System.Drawing.Point(86, 95)
        Me.txtCustomYear.Name = "txtCustomYear"
        Me.txtCustomYear.Size = New System.Drawing.Size(340, 20)
        Me.txtCustomYear.TabIndex = 38
        '
        'ID3TagPrefs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 339)
        Me.Controls.Add(Me.pgbID3Tags)
        Me.Name = "ID3TagPrefs"
        Me.Text = "ID3TagPrefs"
        Me.pgbID3Tags.ResumeLayout(False)
        Me.pgbID3Tags.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pgbID3Tags As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomTitle As System.Windows.Forms.TextBox
    Friend WithEvents cbxArtist As System.Windows.Forms.CheckBox
    Friend WithEvents cbxAlbum As System.Windows.Forms.CheckBox
    Friend WithEvents cbxYear As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTitle As System.Windows.Forms.CheckBox
    Friend WithEvents txtCustomGenre As System.Windows.Forms.TextBox
    Friend WithEvents cbxRenameFilesToMatchItemTitle As System.Windows.Forms.CheckBox
    Friend WithEvents rbUseCustomGenre As System.Windows.Forms.RadioButton
    Friend WithEvents rbUseFeedForGenre As System.Windows.Forms.RadioButton
    Friend WithEvents cbxChangeGenre As System.Windows.Forms.CheckBox
    Friend WithEvents txtCustomYear As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomAlbum As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomArtist As System.Windows.Forms.TextBox
End Class
