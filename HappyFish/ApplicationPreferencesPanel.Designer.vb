<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApplicationPreferencesPanel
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbFeedChecks = New System.Windows.Forms.GroupBox
        Me.lblCheckEvery = New System.Windows.Forms.Label
        Me.nudCheckIntervalCount = New System.Windows.Forms.NumericUpDown
        Me.cboCheckIntervalUnit = New System.Windows.Forms.ComboBox
        Me.lblStartingAt = New System.Windows.Forms.Label
        Me.dtpCheckStartTime = New System.Windows.Forms.DateTimePicker
        Me.cbxSuppressFeedCheckResult = New System.Windows.Forms.CheckBox
        Me.gbDownloads = New System.Windows.Forms.GroupBox
        Me.lblDefaultSavePath = New System.Windows.Forms.Label
        Me.txtDefaultSavePath = New System.Windows.Forms.TextBox
        Me.btnBrowseSavePath = New System.Windows.Forms.Button
        Me.cbxMakeSubDirs = New System.Windows.Forms.CheckBox
        Me.lblMaxDownloads = New System.Windows.Forms.Label
        Me.nudMaxSimultaneousDownloads = New System.Windows.Forms.NumericUpDown
        Me.lblDownloadTimeout = New System.Windows.Forms.Label
        Me.nudDownloadTimeout = New System.Windows.Forms.NumericUpDown
        Me.cbxArchiverMode = New System.Windows.Forms.CheckBox
        Me.gbBrowser = New System.Windows.Forms.GroupBox
        Me.rbDefaultHomePage = New System.Windows.Forms.RadioButton
        Me.rbCustomHomePage = New System.Windows.Forms.RadioButton
        Me.txtCustomHomePage = New System.Windows.Forms.TextBox
        Me.cbxShowFeedDetails = New System.Windows.Forms.CheckBox
        Me.cbxShowItemDetails = New System.Windows.Forms.CheckBox
        Me.gbConnection = New System.Windows.Forms.GroupBox
        Me.rbNoProxy = New System.Windows.Forms.RadioButton
        Me.rbIEProxy = New System.Windows.Forms.RadioButton
        Me.rbCustomProxy = New System.Windows.Forms.RadioButton
        Me.txtProxyURL = New System.Windows.Forms.TextBox
        Me.cbxProxyRequiresAuthentication = New System.Windows.Forms.CheckBox
        Me.cbxCheckForUpdates = New System.Windows.Forms.CheckBox
        Me.cbxPromptForDBLocation = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'gbFeedChecks
        '
        Me.gbFeedChecks.Location = New System.Drawing.Point(12, 12)
        Me.gbFeedChecks.Name = "gbFeedChecks"
        Me.gbFeedChecks.Size = New System.Drawing.Size(460, 105)
        Me.gbFeedChecks.Text = "Feed checks"
        '
        'lblCheckEvery
        '
        Me.lblCheckEvery.AutoSize = True
        Me.lblCheckEvery.Location = New System.Drawing.Point(10, 22)
        Me.lblCheckEvery.Name = "lblCheckEvery"
        Me.lblCheckEvery.Text = "Check feeds every"
        Me.gbFeedChecks.Controls.Add(Me.lblCheckEvery)
        '
        'nudCheckIntervalCount
        '
        Me.nudCheckIntervalCount.Location = New System.Drawing.Point(120, 20)
        Me.nudCheckIntervalCount.Name = "nudCheckIntervalCount"
        Me.nudCheckIntervalCount.Size = New System.Drawing.Size(60, 20)
        Me.nudCheckIntervalCount.Minimum = 1
        Me.nudCheckIntervalCount.Maximum = 999
        Me.gbFeedChecks.Controls.Add(Me.nudCheckIntervalCount)
        '
        'cboCheckIntervalUnit
        '
        Me.cboCheckIntervalUnit.Location = New System.Drawing.Point(190, 20)
        Me.cboCheckIntervalUnit.Name = "cboCheckIntervalUnit"
        Me.cboCheckIntervalUnit.Size = New System.Drawing.Size(120, 20)
        Me.cboCheckIntervalUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.gbFeedChecks.Controls.Add(Me.cboCheckIntervalUnit)
        '
        'lblStartingAt
        '
        Me.lblStartingAt.AutoSize = True
        Me.lblStartingAt.Location = New System.Drawing.Point(10, 50)
        Me.lblStartingAt.Name = "lblStartingAt"
        Me.lblStartingAt.Text = "starting at"
        Me.gbFeedChecks.Controls.Add(Me.lblStartingAt)
        '
        'dtpCheckStartTime
        '
        Me.dtpCheckStartTime.Location = New System.Drawing.Point(120, 47)
        Me.dtpCheckStartTime.Name = "dtpCheckStartTime"
        Me.dtpCheckStartTime.Size = New System.Drawing.Size(100, 20)
        Me.dtpCheckStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpCheckStartTime.ShowUpDown = True
        Me.gbFeedChecks.Controls.Add(Me.dtpCheckStartTime)
        '
        'cbxSuppressFeedCheckResult
        '
        Me.cbxSuppressFeedCheckResult.AutoSize = True
        Me.cbxSuppressFeedCheckResult.Location = New System.Drawing.Point(10, 75)
        Me.cbxSuppressFeedCheckResult.Name = "cbxSuppressFeedCheckResult"
        Me.cbxSuppressFeedCheckResult.Text = "Do not show the feed check results window"
        Me.gbFeedChecks.Controls.Add(Me.cbxSuppressFeedCheckResult)
        '
        'gbDownloads
        '
        Me.gbDownloads.Location = New System.Drawing.Point(12, 122)
        Me.gbDownloads.Name = "gbDownloads"
        Me.gbDownloads.Size = New System.Drawing.Size(460, 130)
        Me.gbDownloads.Text = "Downloads"
        '
        'lblDefaultSavePath
        '
        Me.lblDefaultSavePath.AutoSize = True
        Me.lblDefaultSavePath.Location = New System.Drawing.Point(10, 22)
        Me.lblDefaultSavePath.Name = "lblDefaultSavePath"
        Me.lblDefaultSavePath.Text = "Save downloads in"
        Me.gbDownloads.Controls.Add(Me.lblDefaultSavePath)
        '
        'txtDefaultSavePath
        '
        Me.txtDefaultSavePath.Location = New System.Drawing.Point(120, 19)
        Me.txtDefaultSavePath.Name = "txtDefaultSavePath"
        Me.txtDefaultSavePath.Size = New System.Drawing.Size(250, 20)
        Me.gbDownloads.Controls.Add(Me.txtDefaultSavePath)
        '
        'btnBrowseSavePath
        '
        Me.btnBrowseSavePath.Location = New System.Drawing.Point(376, 18)
        Me.btnBrowseSavePath.Name = "btnBrowseSavePath"
        Me.btnBrowseSavePath.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowseSavePath.Text = "Browse..."
        Me.gbDownloads.Controls.Add(Me.btnBrowseSavePath)
        '
        'cbxMakeSubDirs
        '
        Me.cbxMakeSubDirs.AutoSize = True
        Me.cbxMakeSubDirs.Location = New System.Drawing.Point(10, 46)
        Me.cbxMakeSubDirs.Name = "cbxMakeSubDirs"
        Me.cbxMakeSubDirs.Text = "Make a folder for each feed"
        Me.gbDownloads.Controls.Add(Me.cbxMakeSubDirs)
        '
        'lblMaxDownloads
        '
        Me.lblMaxDownloads.AutoSize = True
        Me.lblMaxDownloads.Location = New System.Drawing.Point(10, 73)
        Me.lblMaxDownloads.Name = "lblMaxDownloads"
        Me.lblMaxDownloads.Text = "Simultaneous downloads"
        Me.gbDownloads.Controls.Add(Me.lblMaxDownloads)
        '
        'nudMaxSimultaneousDownloads
        '
        Me.nudMaxSimultaneousDownloads.Location = New System.Drawing.Point(160, 71)
        Me.nudMaxSimultaneousDownloads.Name = "nudMaxSimultaneousDownloads"
        Me.nudMaxSimultaneousDownloads.Size = New System.Drawing.Size(60, 20)
        Me.nudMaxSimultaneousDownloads.Minimum = 1
        Me.nudMaxSimultaneousDownloads.Maximum = 20
        Me.gbDownloads.Controls.Add(Me.nudMaxSimultaneousDownloads)
        '
        'lblDownloadTimeout
        '
        Me.lblDownloadTimeout.AutoSize = True
        Me.lblDownloadTimeout.Location = New System.Drawing.Point(240, 73)
        Me.lblDownloadTimeout.Name = "lblDownloadTimeout"
        Me.lblDownloadTimeout.Text = "Timeout (seconds)"
        Me.gbDownloads.Controls.Add(Me.lblDownloadTimeout)
        '
        'nudDownloadTimeout
        '
        Me.nudDownloadTimeout.Location = New System.Drawing.Point(360, 71)
        Me.nudDownloadTimeout.Name = "nudDownloadTimeout"
        Me.nudDownloadTimeout.Size = New System.Drawing.Size(60, 20)
        Me.nudDownloadTimeout.Minimum = 1
        Me.nudDownloadTimeout.Maximum = 3600
        Me.gbDownloads.Controls.Add(Me.nudDownloadTimeout)
        '
        'cbxArchiverMode
        '
        Me.cbxArchiverMode.AutoSize = True
        Me.cbxArchiverMode.Location = New System.Drawing.Point(10, 100)
        Me.cbxArchiverMode.Name = "cbxArchiverMode"
        Me.cbxArchiverMode.Text = "Archiver mode (keep items, never download enclosures)"
        Me.gbDownloads.Controls.Add(Me.cbxArchiverMode)
        '
        'gbBrowser
        '
        Me.gbBrowser.Location = New System.Drawing.Point(12, 257)
        Me.gbBrowser.Name = "gbBrowser"
        Me.gbBrowser.Size = New System.Drawing.Size(460, 105)
        Me.gbBrowser.Text = "Browser"
        '
        'rbDefaultHomePage
        '
        Me.rbDefaultHomePage.AutoSize = True
        Me.rbDefaultHomePage.Location = New System.Drawing.Point(10, 19)
        Me.rbDefaultHomePage.Name = "rbDefaultHomePage"
        Me.rbDefaultHomePage.Text = "Use the browser's home page"
        Me.gbBrowser.Controls.Add(Me.rbDefaultHomePage)
        '
        'rbCustomHomePage
        '
        Me.rbCustomHomePage.AutoSize = True
        Me.rbCustomHomePage.Location = New System.Drawing.Point(10, 42)
        Me.rbCustomHomePage.Name = "rbCustomHomePage"
        Me.rbCustomHomePage.Text = "Home page:"
        Me.gbBrowser.Controls.Add(Me.rbCustomHomePage)
        '
        'txtCustomHomePage
        '
        Me.txtCustomHomePage.Location = New System.Drawing.Point(120, 41)
        Me.txtCustomHomePage.Name = "txtCustomHomePage"
        Me.txtCustomHomePage.Size = New System.Drawing.Size(330, 20)
        Me.gbBrowser.Controls.Add(Me.txtCustomHomePage)
        '
        'cbxShowFeedDetails
        '
        Me.cbxShowFeedDetails.AutoSize = True
        Me.cbxShowFeedDetails.Location = New System.Drawing.Point(10, 70)
        Me.cbxShowFeedDetails.Name = "cbxShowFeedDetails"
        Me.cbxShowFeedDetails.Text = "Show feed details page"
        Me.gbBrowser.Controls.Add(Me.cbxShowFeedDetails)
        '
        'cbxShowItemDetails
        '
        Me.cbxShowItemDetails.AutoSize = True
        Me.cbxShowItemDetails.Location = New System.Drawing.Point(220, 70)
        Me.cbxShowItemDetails.Name = "cbxShowItemDetails"
        Me.cbxShowItemDetails.Text = "Show item content page"
        Me.gbBrowser.Controls.Add(Me.cbxShowItemDetails)
        '
        'gbConnection
        '
        Me.gbConnection.Location = New System.Drawing.Point(12, 367)
        Me.gbConnection.Name = "gbConnection"
        Me.gbConnection.Size = New System.Drawing.Size(460, 125)
        Me.gbConnection.Text = "Connection"
        '
        'rbNoProxy
        '
        Me.rbNoProxy.AutoSize = True
        Me.rbNoProxy.Location = New System.Drawing.Point(10, 19)
        Me.rbNoProxy.Name = "rbNoProxy"
        Me.rbNoProxy.Text = "No proxy"
        Me.gbConnection.Controls.Add(Me.rbNoProxy)
        '
        'rbIEProxy
        '
        Me.rbIEProxy.AutoSize = True
        Me.rbIEProxy.Location = New System.Drawing.Point(120, 19)
        Me.rbIEProxy.Name = "rbIEProxy"
        Me.rbIEProxy.Text = "System proxy settings"
        Me.gbConnection.Controls.Add(Me.rbIEProxy)
        '
        'rbCustomProxy
        '
        Me.rbCustomProxy.AutoSize = True
        Me.rbCustomProxy.Location = New System.Drawing.Point(10, 42)
        Me.rbCustomProxy.Name = "rbCustomProxy"
        Me.rbCustomProxy.Text = "Proxy:"
        Me.gbConnection.Controls.Add(Me.rbCustomProxy)
        '
        'txtProxyURL
        '
        Me.txtProxyURL.Location = New System.Drawing.Point(120, 41)
        Me.txtProxyURL.Name = "txtProxyURL"
        Me.txtProxyURL.Size = New System.Drawing.Size(330, 20)
        Me.gbConnection.Controls.Add(Me.txtProxyURL)
        '
        'cbxProxyRequiresAuthentication
        '
        Me.cbxProxyRequiresAuthentication.AutoSize = True
        Me.cbxProxyRequiresAuthentication.Location = New System.Drawing.Point(10, 68)
        Me.cbxProxyRequiresAuthentication.Name = "cbxProxyRequiresAuthentication"
        Me.cbxProxyRequiresAuthentication.Text = "The proxy requires a user name and password"
        Me.gbConnection.Controls.Add(Me.cbxProxyRequiresAuthentication)
        '
        'cbxCheckForUpdates
        '
        Me.cbxCheckForUpdates.AutoSize = True
        Me.cbxCheckForUpdates.Location = New System.Drawing.Point(10, 93)
        Me.cbxCheckForUpdates.Name = "cbxCheckForUpdates"
        Me.cbxCheckForUpdates.Text = "Check for a new version at startup"
        Me.gbConnection.Controls.Add(Me.cbxCheckForUpdates)
        '
        'cbxPromptForDBLocation
        '
        Me.cbxPromptForDBLocation.AutoSize = True
        Me.cbxPromptForDBLocation.Location = New System.Drawing.Point(22, 500)
        Me.cbxPromptForDBLocation.Name = "cbxPromptForDBLocation"
        Me.cbxPromptForDBLocation.Text = "Ask for the data file every time HappyFish starts"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(316, 530)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(397, 530)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'ApplicationPreferencesPanel
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(484, 565)
        Me.Controls.Add(Me.gbFeedChecks)
        Me.Controls.Add(Me.gbDownloads)
        Me.Controls.Add(Me.gbBrowser)
        Me.Controls.Add(Me.gbConnection)
        Me.Controls.Add(Me.cbxPromptForDBLocation)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ApplicationPreferencesPanel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HappyFish Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents gbFeedChecks As System.Windows.Forms.GroupBox
    Friend WithEvents lblCheckEvery As System.Windows.Forms.Label
    Friend WithEvents nudCheckIntervalCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboCheckIntervalUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblStartingAt As System.Windows.Forms.Label
    Friend WithEvents dtpCheckStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbxSuppressFeedCheckResult As System.Windows.Forms.CheckBox
    Friend WithEvents gbDownloads As System.Windows.Forms.GroupBox
    Friend WithEvents lblDefaultSavePath As System.Windows.Forms.Label
    Friend WithEvents txtDefaultSavePath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseSavePath As System.Windows.Forms.Button
    Friend WithEvents cbxMakeSubDirs As System.Windows.Forms.CheckBox
    Friend WithEvents lblMaxDownloads As System.Windows.Forms.Label
    Friend WithEvents nudMaxSimultaneousDownloads As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDownloadTimeout As System.Windows.Forms.Label
    Friend WithEvents nudDownloadTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbxArchiverMode As System.Windows.Forms.CheckBox
    Friend WithEvents gbBrowser As System.Windows.Forms.GroupBox
    Friend WithEvents rbDefaultHomePage As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomHomePage As System.Windows.Forms.RadioButton
    Friend WithEvents txtCustomHomePage As System.Windows.Forms.TextBox
    Friend WithEvents cbxShowFeedDetails As System.Windows.Forms.CheckBox
    Friend WithEvents cbxShowItemDetails As System.Windows.Forms.CheckBox
    Friend WithEvents gbConnection As System.Windows.Forms.GroupBox
    Friend WithEvents rbNoProxy As System.Windows.Forms.RadioButton
    Friend WithEvents rbIEProxy As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomProxy As System.Windows.Forms.RadioButton
    Friend WithEvents txtProxyURL As System.Windows.Forms.TextBox
    Friend WithEvents cbxProxyRequiresAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents cbxCheckForUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents cbxPromptForDBLocation As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
