Imports HFInterfaces

''' <summary>
''' The settings dialog: the application settings of the data file (feed check schedule,
''' downloads, browser pages) and the user settings that no other window edits (proxy, update
''' check, data file prompt). OK writes them; Cancel leaves them as they were.
''' </summary>
Public Class ApplicationPreferencesPanel

    ''' <summary>
    ''' The main form that owns the settings: _appSettings is read on Load and written on OK, while
    ''' the proxy, update-check and prompt options go to My.Settings instead.
    ''' </summary>
    Private _caller As frmMain

    Public Sub New(ByVal caller As frmMain)
        ' This call is required by the designer.
        InitializeComponent()
        _caller = caller
    End Sub

    ''' <summary>
    ''' Fills the controls from the current values without writing anything, so every write happens
    ''' in btnOK_Click.
    ''' </summary>
    Private Sub ApplicationPreferencesPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As IApplicationSettings = _caller._appSettings
        ' The unit list follows the enum's values 0, 1, 2 ... so an item's index is its value.
        cboCheckIntervalUnit.Items.AddRange([Enum].GetNames(GetType(IApplicationSettings.CheckIntervalUnits)))
        cboCheckIntervalUnit.SelectedIndex = s.CheckIntervalUnit
        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside
        ' Minimum..Maximum, so the stored count is clamped first. With a range of 1 to 60, a
        ' stored 0 shows as 1, and OK then saves 1.
        nudCheckIntervalCount.Value = Math.Max(nudCheckIntervalCount.Minimum, Math.Min(nudCheckIntervalCount.Maximum, s.CheckIntervalCount))
        ' The picker needs a full date, so the stored time of day is put on today's date. A stored
        ' 07:30 goes in as today at 07:30, and OK reads back only TimeOfDay, 07:30.
        dtpCheckStartTime.Value = Today.Add(s.CheckStartTime)
        cbxSuppressFeedCheckResult.Checked = s.SuppressFeedCheckResultNotification

        txtDefaultSavePath.Text = s.DefaultSavePath
        cbxMakeSubDirs.Checked = s.MakeSubDirs
        nudMaxSimultaneousDownloads.Value = Math.Max(nudMaxSimultaneousDownloads.Minimum, Math.Min(nudMaxSimultaneousDownloads.Maximum, s.MaxSimultaneousDownloads))
        nudDownloadTimeout.Value = Math.Max(nudDownloadTimeout.Minimum, Math.Min(nudDownloadTimeout.Maximum, s.DownloadTimeout))
        ' Any stored mode other than ARCHIVER leaves the box clear, and OK then writes 0, the
        ' normal mode, for it.
        cbxArchiverMode.Checked = (s.OperatingMode = IApplicationSettings.OperatingModes.ARCHIVER)

        ' Default and MicrosoftDefault are both 0, so any nonzero stored option selects the custom
        ' page, and OK writes 1 for it.
        rbDefaultHomePage.Checked = (s.BrowserHomePageOption = IApplicationSettings.BrowserHomepageOptions.Default)
        rbCustomHomePage.Checked = Not rbDefaultHomePage.Checked
        txtCustomHomePage.Text = s.CustomHomePage
        cbxShowFeedDetails.Checked = (s.ShowFeedDetails = IApplicationSettings.FeedAndItemBrowsingOptions.ShowCustomisedHTML)
        cbxShowItemDetails.Checked = (s.ShowItemDetails = IApplicationSettings.FeedAndItemBrowsingOptions.AlwaysShowItemContent)

        ' proxyOption: 0 no proxy, 1 the system's settings, 2 proxyURL (frmMain.ProxyOptions).
        rbNoProxy.Checked = (My.Settings.proxyOption = frmMain.ProxyOptions.NoProxy)
        ' A stored value other than 0, 1 or 2 checks none of the three buttons, and OK then falls
        ' through to NoProxy.
        rbIEProxy.Checked = (My.Settings.proxyOption = frmMain.ProxyOptions.UseIEProxySettings)
        rbCustomProxy.Checked = (My.Settings.proxyOption = frmMain.ProxyOptions.UseCustomProxySettings)
        txtProxyURL.Text = My.Settings.proxyURL
        cbxProxyRequiresAuthentication.Checked = My.Settings.proxyRequiresAuthentication
        cbxCheckForUpdates.Checked = My.Settings.checkForUpdates
        cbxPromptForDBLocation.Checked = My.Settings.promptForDBLocationAtStartup
    End Sub

    ''' <summary>
    ''' The browser opens at the path currently typed, and the text box changes only when the user
    ''' confirms a folder.
    ''' </summary>
    Private Sub btnBrowseSavePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseSavePath.Click
        Dim fbd As New FolderBrowserDialog
        fbd.SelectedPath = txtDefaultSavePath.Text
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDefaultSavePath.Text = fbd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Where _appSettings is an ApplicationSettings, each assignment below writes the row and runs
    ''' its own table adapter update, so OK makes one save per setting.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim s As IApplicationSettings = _caller._appSettings
        ' The unit list was filled in enum order on Load, so the selected index converts straight
        ' back to the unit.
        s.CheckIntervalUnit = CType(cboCheckIntervalUnit.SelectedIndex, IApplicationSettings.CheckIntervalUnits)
        s.CheckIntervalCount = CInt(nudCheckIntervalCount.Value)
        ' Only the time of day is kept, and the picker's date part is dropped.
        s.CheckStartTime = dtpCheckStartTime.Value.TimeOfDay
        s.SuppressFeedCheckResultNotification = cbxSuppressFeedCheckResult.Checked

        s.DefaultSavePath = txtDefaultSavePath.Text.Trim
        s.MakeSubDirs = cbxMakeSubDirs.Checked
        s.MaxSimultaneousDownloads = CInt(nudMaxSimultaneousDownloads.Value)
        s.DownloadTimeout = CInt(nudDownloadTimeout.Value)
        ' Checked maps to ARCHIVER, and unchecked maps to 0, the normal mode.
        s.OperatingMode = CType(IIf(cbxArchiverMode.Checked, IApplicationSettings.OperatingModes.ARCHIVER, 0), IApplicationSettings.OperatingModes)

        s.BrowserHomePageOption = CType(IIf(rbDefaultHomePage.Checked, IApplicationSettings.BrowserHomepageOptions.Default, 1), IApplicationSettings.BrowserHomepageOptions)
        s.CustomHomePage = txtCustomHomePage.Text.Trim
        s.ShowFeedDetails = CType(IIf(cbxShowFeedDetails.Checked, IApplicationSettings.FeedAndItemBrowsingOptions.ShowCustomisedHTML, 0), IApplicationSettings.FeedAndItemBrowsingOptions)
        s.ShowItemDetails = CType(IIf(cbxShowItemDetails.Checked, IApplicationSettings.FeedAndItemBrowsingOptions.AlwaysShowItemContent, 0), IApplicationSettings.FeedAndItemBrowsingOptions)

        ' The custom proxy is chosen only when its button is checked; with neither of the first
        ' two checked, NoProxy is stored.
        If rbIEProxy.Checked Then
            My.Settings.proxyOption = frmMain.ProxyOptions.UseIEProxySettings
        ElseIf rbCustomProxy.Checked Then
            My.Settings.proxyOption = frmMain.ProxyOptions.UseCustomProxySettings
        Else
            My.Settings.proxyOption = frmMain.ProxyOptions.NoProxy
        End If
        My.Settings.proxyURL = txtProxyURL.Text.Trim
        My.Settings.proxyRequiresAuthentication = cbxProxyRequiresAuthentication.Checked
        My.Settings.checkForUpdates = cbxCheckForUpdates.Checked
        My.Settings.promptForDBLocationAtStartup = cbxPromptForDBLocation.Checked
        ' This persists the My.Settings values set above, while the application settings were
        ' already saved by their own setters.
        My.Settings.Save()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
