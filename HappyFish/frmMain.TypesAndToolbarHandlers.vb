' Declares the main form's shared enumerations, delegate types and an explicit-layout interop
' structure. It also holds the handlers for the Help and Options menus, the View toolbar toggles,
' the tray menu, and the quick-search and feed toolbars. Most toggle handlers copy a menu item's
' Checked state into a My.Settings value and call Save straight away, so each click is written
' out. Action handlers do little themselves: they forward to CheckAllFeeds, ExportFeedsToOMPL,
' QuickSearch or the persistent panels. Both quick-search triggers refresh the cache through
' UpdateQuickSearchCache before running QuickSearch on the trimmed text.
Imports System.Security.Permissions
Imports System.IO
Imports System.Web
Imports System.Runtime.InteropServices
Imports HappyFishDataSourceSE
Imports HFInterfaces
Imports HFGeneral
Imports WeifenLuo.WinFormsUI

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private to the form, unlike the other enums here, so only frmMain's own code can use it.
    ''' </summary>
    Private Enum DeviceChangeTypes
        Arrival              'A device was connected
        Departure            'A device was disconnected
        Unknown              'Something that looks like a device event but we should check anyway
    End Enum

    Public Enum ProxyOptions
        NoProxy
        UseIEProxySettings
        UseCustomProxySettings
    End Enum

    Public Enum SysTrayIconStates
        Normal
        Downloading
        NewContent
        Alert
        Away
        NetworkConnectionLost
        updateAvailable
    End Enum

    Public Enum ThreadSafeUpdateTables
        feeds
        feedcats
        items
        itemcats
        itemsyncs
        searches
        searchrules
    End Enum

    'panels

    'settings

#Region "frmMain Delegates"
    ''' <summary>
    ''' These delegate signatures fix the argument lists that any method invoked through them must
    ''' accept, such as a Char drive letter or an Integer feed ID.
    ''' </summary>
    Public Delegate Sub WriteToStatusBarDelegate(ByVal Sender As Object, ByVal Message As String)
    Public Delegate Sub CheckFeedDelegate(ByVal FeedCheckJob As FeedCheckArguments)
    Public Delegate Sub InterogateDeviceDelegate(ByVal DriveLetter As Char)
    Public Delegate Sub MountDeviceDelegate(ByVal e As MountDeviceArgs)
    Public Delegate Sub FinishFeedCheckDelegate(ByVal sender As Object, ByVal isManualFeedCheck As Boolean)
    Public Delegate Sub FeedCheckResultsDismissedDelegate()
    Public Delegate Sub ShowNewItemFromFeedCheckResultsDialogDelegate(ByVal lfiTitle As String)
    Public Delegate Sub DownloadAllNewlyAvailableEnclosuresDelegate(ByVal sender As Object)
    Public Delegate Sub DownloadAllNewlyAvailableEnclosuresFromFeedDelegate(ByVal sender As Object, ByVal lfID As Integer)

#End Region

#Region "API structures"
    ''' <summary>
    ''' Explicit layout pins the struct at 16 bytes. The Int16 type tag sits at offset 0, and
    ''' pointerValue, byteValue and longValue all overlap at offset 8, so writing one overwrites the
    ''' others. Changing any offset or the size changes how the bytes map when the struct is
    ''' marshaled.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, Size:=16)> _
    Public Structure PropVariant
        <FieldOffset(0)> Public variantType As Int16
        <FieldOffset(8)> Public pointerValue As System.IntPtr
        ' blob value
        <FieldOffset(8)> Public byteValue As Byte
        ''' <summary>
        ''' The Int64 fills bytes 8 to 15, all the space after the tag. byteValue reads only byte 8
        ''' of that same storage.
        ''' </summary>
        <FieldOffset(8)> Public longValue As Int64
    End Structure

#End Region

#Region " mnu Help "

    ''' <summary>
    ''' The compiled help file in the startup folder is opened first. Only if Process.Start throws
    ''' does the handler fall back to showing the help page in a browser panel.
    ''' </summary>
    Private Sub mnuHelp_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Help.Click
        'help file brings an annoying message about reinstalling the help viewer; just going to bring this up on the web as html instead
        Try
            System.Diagnostics.Process.Start(Application.StartupPath & "\HappyFish.chm")
        Catch ex As Exception
            Dim fip As New FeedItemsPanel(Me, False, True)
            ' The fallback panel attaches the way the dock panel expects: as an MDI child under
            ' DockingMdi, otherwise hosted by the dock panel itself.
            If _dockPanel.DocumentStyle = DocumentStyles.DockingMdi Then
                fip.MdiParent = Me
                fip.Show()
            Else
                fip.Show(_dockPanel)
            End If
            ' The item list half is collapsed and the browser half shown, so the panel acts as a
            ' plain web page viewer.
            fip.scFeedItemsAndBrowser.Panel1Collapsed = True
            fip.scFeedItemsAndBrowser.Panel2Collapsed = False
            fip.wbBrowser.Navigate("http://www.podcatcher.example/happyfish")
        End Try
    End Sub

#End Region


    Private Sub mnuOptions_KeepDevicesSynced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_KeepDevicesSynced.Click
        ' This stores the flag in the application settings object without calling
        ' My.Settings.Save, unlike the toolbar and search toggles below.
        _appSettings.SyncIfNewMaterial = mnuOptions_KeepDevicesSynced.Checked
    End Sub

    Private Sub mnuFile_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Export.Click
        ExportFeedsToOMPL()
    End Sub

    Private Sub cmSysTray_CheckAllFeeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmSysTray_CheckAllFeeds.Click
        ' The tray menu and the toolbar button take the same CheckAllFeeds path.
        CheckAllFeeds()
    End Sub

    Private Sub mnuOptions_RestorePanelLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_RestorePanelLayout.Click
        ' Feed items and synchronization both return to the document area, the feed tree docks
        ' left and the download monitor docks bottom.
        _persistentFeedItemsPanel.DockState = DockState.Document
        _persistentFeedPanel.DockState = DockState.DockLeft
        _persistentSynchronizationPanel.DockState = DockState.Document
        _persistentDownloadMonitorPanel.DockState = DockState.DockBottom
    End Sub

    Private Sub mnuView_ShowPanelToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_ShowPanelToolbar.Click
        ' Each view toggle shows or hides its toolbar and saves the choice to a matching user
        ' setting, so the visibility persists across runs.
        tbFeed.Visible = mnuView_ShowPanelToolbar.Checked
        My.Settings.showPanelsToolbar = mnuView_ShowPanelToolbar.Checked
        My.Settings.Save()
    End Sub

    Private Sub mnuView_ShowCommonToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_ShowCommonToolbar.Click
        tbCommon.Visible = mnuView_ShowCommonToolbar.Checked
        My.Settings.showCommonToolbar = mnuView_ShowCommonToolbar.Checked
        My.Settings.Save()
    End Sub

    Private Sub mnuView_ShowSearchToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_ShowSearchToolbar.Click
        tbSearchStrip.Visible = mnuView_ShowSearchToolbar.Checked
        My.Settings.showSearchToolbar = mnuView_ShowSearchToolbar.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The three enclosure options act as a radio group. Each handler checks its own item and
    ''' clears the other two. The stored quickSearchEnclosures value is an EnclosureStatus.
    ''' </summary>
    Private Sub tsmiQuickSearchWithoutEnclosures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchWithoutEnclosures.Click
        ' Checked is set explicitly rather than toggled, so clicking an option that is already
        ' checked leaves it checked.
        tsmiQuickSearchWithEnclosures.Checked = False
        tsmiQuickSearchWithoutEnclosures.Checked = True
        My.Settings.quickSearchEnclosures = EnclosureStatus.WithoutEnclosures
        My.Settings.Save()
        tsmiQuickSearchWithOrWithoutEnclosures.Checked = False
    End Sub

    Private Sub tsmiQuickSearchWithEnclosures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchWithEnclosures.Click
        tsmiQuickSearchWithEnclosures.Checked = True
        My.Settings.quickSearchEnclosures = EnclosureStatus.WithEnclosures
        My.Settings.Save()
        tsmiQuickSearchWithoutEnclosures.Checked = False
        tsmiQuickSearchWithOrWithoutEnclosures.Checked = False
    End Sub

    Private Sub tsmiQuickSearchWithOrWithoutEnclosures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchWithOrWithoutEnclosures.Click
        tsmiQuickSearchWithEnclosures.Checked = False
        tsmiQuickSearchWithoutEnclosures.Checked = False
        tsmiQuickSearchWithOrWithoutEnclosures.Checked = True
        My.Settings.quickSearchEnclosures = EnclosureStatus.WithOrWithoutEnclosures
        My.Settings.Save()
    End Sub

    Private Sub tsmiQuickSearchTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchTitle.Click
        My.Settings.quickSearchTitle = tsmiQuickSearchTitle.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsmiQuickSearchDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchDescription.Click
        My.Settings.quickSearchDescription = tsmiQuickSearchDescription.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsmiQuickSearchAuthor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchAuthor.Click
        My.Settings.quickSearchAuthor = tsmiQuickSearchAuthor.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsmiQuickSearchTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchTags.Click
        ' Unlike the other field toggles, this one also empties the stored quickSearchCache before
        ' saving.
        My.Settings.quickSearchCache = ""
        My.Settings.quickSearchTags = tsmiQuickSearchTags.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsbQuickSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbQuickSearch.Click
        ' The cache is refreshed before searching. Trim turns "  news " into "news", and
        ' whitespace-only input into an empty string.
        UpdateQuickSearchCache()
        QuickSearch(cboQuickSearchString.Text.Trim)
    End Sub

    Private Sub cboQuickSearchString_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboQuickSearchString.KeyDown
        If e.KeyValue = 13 Then 'Enter
            UpdateQuickSearchCache()
            QuickSearch(cboQuickSearchString.Text.Trim)
            ' Marking the key handled tells the combo box that Enter has been consumed by this
            ' search.
            e.Handled = True
        End If
    End Sub

    Private Sub tsmiQuickSearchItemCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickSearchItemCategory.Click
        My.Settings.quickSearchItemCategory = tsmiQuickSearchItemCategory.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsbCheckAllFeeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCheckAllFeeds.Click
        CheckAllFeeds()
    End Sub

    Private Sub tsbAddNewFeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddNewFeed.Click
        ' Both feed-tree buttons forward to the persistent feed panel; AddNewFeed is given Nothing
        ' here.
        _persistentFeedPanel.AddNewFeed(Nothing)
    End Sub

    Private Sub tsbAddNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddNewGroup.Click
        _persistentFeedPanel.AddNewFeedGroup()
    End Sub

End Class
