Imports HFInterfaces

Partial Public Class FeedItemsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

#Region " Designer fields "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Show Items, Show Browser and Show Both buttons switch this container's Panel1Collapsed
    ''' and Panel2Collapsed, always expanding one panel before collapsing the other, so the two
    ''' panels are never collapsed together.
    ''' </summary>
    Friend WithEvents scFeedItemsAndBrowser As System.Windows.Forms.SplitContainer
    Friend WithEvents cmFeedItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiGetCheckedEnclosures As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteCheckedItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMarkSelectedRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMarkSelectedUnread As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepMulitSelect As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiOpenEnclosure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGetEnclosure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMarkItemUnread As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOpenContainingFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiInvertSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiMarkAllRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMarkAllUnread As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilFeedItemsIcons As System.Windows.Forms.ImageList
    Friend WithEvents tbBrowser As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNavBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNavForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNavStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNavReload As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNavHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtURL As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbNavGo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCurrentPageAsFeed As System.Windows.Forms.ToolStripButton
    Friend WithEvents sbStatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents sbStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnAutoDiscoverRSS As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents sbProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tsFeedItems As System.Windows.Forms.ToolStrip
    Friend WithEvents btnShowBrowser As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowItemsAndBrowser As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowItems As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnShowEnclosures As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowNewsAndEnclosures As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowNews As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHideReadItems As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Each column menu item below has its Checked state seeded from My.Settings in the
    ''' constructor. Its click handler writes Checked back and saves, so the menu and the setting
    ''' stay in step.
    ''' </summary>
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiColPubDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiColFileSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiColDateAquired As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiColComments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiColFeedName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiColAuthor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiColCategories As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This menu is attached to the panel's tab in the constructor, and its items close this tab,
    ''' the others, or all tabs.
    ''' </summary>
    Friend WithEvents cmTab As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmTab_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTab_CloseAllButThis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTab_CloseAll As System.Windows.Forms.ToolStripMenuItem

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose still runs even if disposing the designer
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The list item whose context menu is open; Nothing when several rows are selected.
    ''' </summary>
    Private _rightClickedListViewItem As System.Windows.Forms.ListViewItem
    ''' <summary>
    ''' Seeded from colCategoriesWidth in the constructor, updated when the Categories column is
    ''' resized, and written back by SaveColumnWidths.
    ''' </summary>
    Private _colCategoriesWidth As Integer

#Region " Constructors "

    ''' <summary>
    ''' IsStartup: the main window's first panel, created before the settings are read; the main
    ''' window navigates it home itself. Any other panel shows the browser home page at once.
    ''' IsNewTab: an extra tab, which can be closed from its tab.
    ''' </summary>
    Public Sub New(ByVal caller As frmMain, ByVal IsStartup As Boolean, ByVal IsNewTab As Boolean)
        ' The shared private constructor runs first, so the browser and settings are in place
        ' before the home navigation.
        Me.New(caller, IsNewTab)
        ' The Home click handler is called directly; it ignores its arguments and picks the system
        ' home page or CustomHomePage.
        If Not IsStartup Then Me.tsbNavHome_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A panel showing the items and details of the feed in the tree node.
    ''' </summary>
    Public Sub New(ByVal caller As frmMain, ByVal tn As System.Windows.Forms.TreeNode, ByVal IsNewTab As Boolean)
        Me.New(caller, IsNewTab)
        ' A node whose Name does not start with "f" makes ShowFeedItems return at once, leaving
        ' the panel blank with its default title.
        Me.ShowFeedItems(tn, True)
    End Sub

    ''' <summary>
    ''' Both public constructors pass through here, so every panel gets the same sorter, temp page
    ''' path, column widths and tab menu.
    ''' </summary>
    Private Sub New(ByVal caller As frmMain, ByVal IsNewTab As Boolean)
        InitializeComponent()
        _caller = caller

        ' The sorter is installed before any rows are added, so fills follow it; a column click
        ' only changes its title, index and order and re-sorts.
        _lvwColumnSorter = New ListViewColumnSorter
        Me.lvFeedItems.ListViewItemSorter = _lvwColumnSorter
        SetUpHTMLTempFileDir()
        ' The GUID file name gives each panel its own page file in the shared happyfish cache
        ' folder, so two tabs never overwrite each other's HTML.
        _tempHTMLFilePath = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache).ToString & "\happyfish\" & Guid.NewGuid.ToString & ".htm"

        ' The width fields are only copies: resize handlers change them and SaveColumnWidths
        ' copies them back.
        With My.Settings
            _colPubDateWidth = .colPubDateWidth
            _colTitleWidth = .colTitleWidth
            _colFileSizeWidth = .colFileSizeWidth
            _colDateAquiredWidth = .colDateAquiredWidth
            _colCommentWidth = .colCommentWidth
            _colFeedNameWidth = .colFeedNameWidth
            _colAuthorWidth = .colAuthorWidth
            _colCategoriesWidth = .colCategoriesWidth
            Me.tsmiColPubDate.Checked = .showColPubdate
            Me.tsmiColFileSize.Checked = .showColFileSize
            Me.tsmiColDateAquired.Checked = .showColDateAquired
            Me.tsmiColComments.Checked = .showColHFComments
            Me.tsmiColFeedName.Checked = .showColFeedTitle
            Me.tsmiColAuthor.Checked = .showColAuthor
            Me.tsmiColCategories.Checked = .showColCategories
        End With

        ' A panel that is not a new tab, such as the startup panel, keeps the default CloseButton
        ' and title.
        Me.TabPageContextMenuStrip = Me.cmTab
        If IsNewTab Then
            Me.CloseButton = True
            Me.Text = "New Tab"
            Me.TabText = "New Tab"
        End If
    End Sub

    ''' <summary>
    ''' Loaded when first shown, after the settings are read: the Hide Read Items button tells
    ''' whether read items are hidden.
    ''' </summary>
    Private Sub FeedItemsPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the button label changes here; with the label set to "Show Read Items", the next
        ' click takes the show branch.
        If _caller._appSettings.ShowUnreadOnly Then btnHideReadItems.Text = "Show Read Items"
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the column widths in My.Settings (called once the width fields have taken a change).
    ''' </summary>
    Private Sub SaveColumnWidths()
        ' There is no Save call here, so these widths reach disk only when My.Settings is saved
        ' later, as the column toggle handlers do.
        With My.Settings
            .colPubDateWidth = _colPubDateWidth
            .colTitleWidth = _colTitleWidth
            .colFileSizeWidth = _colFileSizeWidth
            .colDateAquiredWidth = _colDateAquiredWidth
            .colCommentWidth = _colCommentWidth
            .colFeedNameWidth = _colFeedNameWidth
            .colAuthorWidth = _colAuthorWidth
            .colCategoriesWidth = _colCategoriesWidth
        End With
    End Sub

    ''' <summary>
    ''' True titles the panel "Search Results" (the text other members test for). False titles it
    ''' with the shown feed's title and unread count and brings the feed's node in the tree up to date.
    ''' </summary>
    Public Sub RefreshTabTitle(ByVal IsSearchResult As Boolean)
        ' A search tab returns early: there is no single feed to count and no tree node to
        ' refresh.
        If IsSearchResult Then
            Me.Text = "Search Results"
            Me.TabText = "Search Results"
            Return
        End If
        ' When no feed has _localFeedIDOfInterest, the loop ends without a match and the title
        ' stays as it was.
        For Each lf As ILocalFeed In _caller._allFeeds
            If lf.FeedID = _localFeedIDOfInterest Then
                ' Worked example: a feed of 10 items, 2 of them deleted and 5 of the other 8 read,
                ' counts 3 unread and shows "Title (3)". With 0 unread, the bare title is shown.
                Dim unread As Integer = 0
                For Each lfi As ILocalFeedItem In lf.Items
                    If Not lfi.Deleted AndAlso Not lfi.IsRead Then unread += 1
                Next
                Dim title As String = lf.Title
                If unread > 0 Then title &= " (" & unread & ")"
                Me.Text = title
                Me.TabText = title
                ' The feed's node in the tree is refreshed too, so both titles reflect the same
                ' recount.
                _caller._persistentFeedPanel.RefreshNodeTitle(lf.FeedID, System.Threading.Thread.CurrentThread)
                ' Only the first feed with this ID is used.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the items of the feed in a feeds tree node. Nothing (search results, or no feed yet)
    ''' shows the same list again with the current view settings.
    ''' </summary>
    Public Sub ShowFeedItems(ByVal tn As System.Windows.Forms.TreeNode, ByVal ShowFeedDetails As Boolean)
        ' With no node, the panel redraws what it already holds: the kept search results if there
        ' are any, otherwise the current feed.
        If tn Is Nothing Then
            If Not _searchResults Is Nothing Then
                Me.ShowSearchResults(_searchResults)
            Else
                Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, ShowFeedDetails)
            End If
            Return
        End If
        ' Any other node returns without touching the panel's current feed or results.
        If Not tn.Name.StartsWith("f") Then Return

        _treenode = tn
        ' Search results are dropped before the refresh, so later redraws, such as column toggles,
        ' show the feed rather than the old search.
        _searchResults = Nothing
        ' The feed ID comes from the node's Tag; a Tag that is not numeric makes CInt throw here.
        _localFeedIDOfInterest = CInt(tn.Tag)
        ' The title and tree node are brought up to date before the list is rebuilt.
        Me.RefreshTabTitle(False)
        Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, ShowFeedDetails)
    End Sub

    ''' <summary>
    ''' Applies the rules in order over every item not deleted: each rule after the first is joined
    ''' to the result so far by its FilterLogicalOperator, "or" adding its matches, "and" keeping
    ''' only the items it matches too.
    ''' </summary>
    Public Sub SearchForItems(ByVal rules As List(Of SearchWidget.SRule))
        ' Every rule is applied to the same pool of items not deleted, from all feeds, not to the
        ' results of the previous rule.
        Dim allItems As New List(Of LocalFeedItem)
        For Each f As LocalFeed In _caller._allFeeds
            For Each item As LocalFeedItem In f.Items
                If Not item.Deleted Then allItems.Add(item)
            Next
        Next

        ' Nothing means no rule has run yet, so the first rule's matches seed the result whatever
        ' its operator.
        Dim found As List(Of LocalFeedItem) = Nothing
        For Each rule As SearchWidget.SRule In rules
            Dim matches As List(Of LocalFeedItem) = SelectedItems(allItems, rule)
            If found Is Nothing Then
                found = matches
            ElseIf LCase(rule.FilterLogicalOperator) = "or" Then
                For Each item As LocalFeedItem In matches
                    ' Contains keeps an item from being listed twice; new matches are appended
                    ' after the earlier ones.
                    If Not found.Contains(item) Then found.Add(item)
                Next
            Else
                ' Worked example: with found {A, B, C} and matches {B, D}, "and" leaves {B}, while
                ' "or" would give {A, B, C, D}.
                found = found.FindAll(Function(item As LocalFeedItem) matches.Contains(item))
            End If
        Next
        ' An empty rule list shows an empty result list instead of passing Nothing on.
        If found Is Nothing Then found = New List(Of LocalFeedItem)

        Me.ShowSearchResults(found)
    End Sub

#Region " Selected items menu "

    Private Sub tsmiMarkSelectedRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMarkSelectedRead.Click
        Me.ChangeReadStateOfSelectedItems(True)
    End Sub

    Private Sub tsmiMarkSelectedUnread_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMarkSelectedUnread.Click
        Me.ChangeReadStateOfSelectedItems(False)
    End Sub

    ''' <summary>
    ''' As the mark-all ones, for the selected rows only (of any feed, as in search results).
    ''' </summary>
    Private Sub ChangeReadStateOfSelectedItems(ByVal isRead As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim feedAffected As New List(Of Integer)
        ' Each selected row's Tag ID is compared with every item of every feed, so rows from
        ' different feeds in search results each reach their own item.
        For Each lvi As ListViewItem In Me.lvFeedItems.SelectedItems
            For X As Integer = 0 To _caller._allFeeds.Count - 1
                For T As Integer = 0 To _caller._allFeeds(X).Items.Length - 1
                    If CInt(lvi.Tag) = _caller._allFeeds(X).Items(T).ItemID Then
                        ' A feed is recorded only once, however many of its rows are selected, so
                        ' its node is refreshed once.
                        If Not feedAffected.Contains(_caller._allFeeds(X).FeedID) Then feedAffected.Add(_caller._allFeeds(X).FeedID)
                        _caller._allFeeds(X).Items(T).IsRead = isRead
                        ' Regular font marks a read row and bold an unread one, matching the state
                        ' just set on the item.
                        If isRead Then
                            lvi.Font = New Font(lvi.Font, FontStyle.Regular)
                        Else
                            lvi.Font = New Font(lvi.Font, FontStyle.Bold)
                        End If
                    End If
                Next
            Next
        Next
        ' In search results the rows may span feeds, so each affected feed's node is refreshed; a
        ' feed tab recounts its own title instead, which also refreshes its node.
        If Me.Text = "Search Results" Then
            For Each id As Integer In feedAffected
                _caller._persistentFeedPanel.RefreshNodeTitle(id, System.Threading.Thread.CurrentThread)
            Next
        Else
            Me.RefreshTabTitle(False)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the right-clicked item's downloaded file with its program, as a double-click does.
    ''' </summary>
    Private Sub tsmiOpenEnclosure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiOpenEnclosure.Click
        ' With several rows selected the menu has no single item, so nothing is opened.
        If Me._rightClickedListViewItem Is Nothing Then Return
        For Each lf As ILocalFeed In _caller._allFeeds
            For Each lfi As ILocalFeedItem In lf.Items
                If lfi.ItemID = CInt(Me._rightClickedListViewItem.Tag) Then
                    Try
                        Dim fi As New System.IO.FileInfo(lfi.EnclosureLocalPath)
                        ' A file that does not exist is skipped without a message; only exceptions
                        ' from FileInfo or Process.Start reach the message below.
                        If fi.Exists Then Process.Start(fi.FullName)
                    Catch ex As Exception
                        MessageBox.Show("Cannot find the application associated with" & vbCrLf & "this file type or the file is missing.", "Error opening file...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                    ' The search stops at the first item with this ID, whether or not a file was
                    ' opened.
                    Return
                End If
            Next
        Next
    End Sub

#End Region

End Class
