Imports HappyFishDataSource
Imports HFInterfaces

''' <summary>
''' The feeds tree: feed groups (with their feeds and saved searches), then the feeds and the
''' saved searches in no group. Node Name is "g", "f" or "s" followed by the group, feed or search
''' id, and Tag holds that id, so a feed in several groups is found by Nodes.Find("f" &amp; id).
''' </summary>
Public Class FeedsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

    Public Delegate Sub LoadFeedsDelegate(ByVal sender As Object, ByVal IsStartup As Boolean)
    Public Delegate Sub RefreshNodeTitleDelegate(ByVal feedID As Integer, ByVal sender As Object)

    Private _caller As frmMain
    ''' <summary>
    ''' Set by AddFeedDialog when it closes (Nothing when it was closed by its window button).
    ''' </summary>
    Public _feedSubscriptionResult As FeedSubscriptionResult

    Public Sub New(ByVal caller As frmMain)
        InitializeComponent()
        _caller = caller
    End Sub

    Private Sub FeedsPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadFeeds(Threading.Thread.CurrentThread, True)
    End Sub

#Region " Tree "

    ''' <summary>
    ''' Rebuilds the tree from the group and search query tables, which are filled again first.
    ''' At startup every group is opened; later the open groups and the selected node are kept.
    ''' </summary>
    Public Sub LoadFeeds(ByVal sender As Object, ByVal IsStartup As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New LoadFeedsDelegate(AddressOf LoadFeeds), New Object() {sender, IsStartup})
            Return
        End If
        If _caller._dsHF Is Nothing OrElse _caller._dsConfig Is Nothing Then Return

        With _caller._dsConfig
            .taFeedGroupMembers.Fill(_caller._dsHF.feedGroupMembers)
            .taFeedGroupSearchMembers.Fill(_caller._dsHF.feedGroupSearchMembers)
            .taUngroupedFeeds.Fill(_caller._dsHF.ungroupedFeeds)
            .taUngroupedSearches.Fill(_caller._dsHF.ungroupedSearches)
        End With

        Dim expandedGroups As New List(Of String)
        For Each tn As TreeNode In tvFeeds.Nodes
            If tn.IsExpanded Then expandedGroups.Add(tn.Name)
        Next
        Dim selectedName As String = Nothing
        If Not tvFeeds.SelectedNode Is Nothing Then selectedName = tvFeeds.SelectedNode.Name

        tvFeeds.BeginUpdate()
        tvFeeds.Nodes.Clear()
        For Each gr As dsHappyFish.feedGroupsRow In _caller._dsHF.feedGroups.Select("", "groupname ASC")
            Dim gn As TreeNode = tvFeeds.Nodes.Add("g" & gr.feedgroupid, gr.groupname)
            gn.Tag = gr.feedgroupid
            For Each mr As dsHappyFish.feedGroupMembersRow In _caller._dsHF.feedGroupMembers.Select("feedgroupid = " & gr.feedgroupid, "title ASC")
                AddFeedNode(gn.Nodes, mr.feedid)
            Next
            For Each sr As dsHappyFish.feedGroupSearchMembersRow In _caller._dsHF.feedGroupSearchMembers.Select("feedgroupid = " & gr.feedgroupid, "title ASC")
                AddSearchNode(gn.Nodes, sr.searchid, sr.title)
            Next
            If IsStartup OrElse expandedGroups.Contains(gn.Name) Then gn.Expand()
        Next
        For Each ur As dsHappyFish.ungroupedFeedsRow In _caller._dsHF.ungroupedFeeds.Select("", "title ASC")
            AddFeedNode(tvFeeds.Nodes, ur.feedid)
        Next
        For Each us As dsHappyFish.ungroupedSearchesRow In _caller._dsHF.ungroupedSearches.Select("", "searchTitle ASC")
            AddSearchNode(tvFeeds.Nodes, us.searchID, us.searchTitle)
        Next
        tvFeeds.EndUpdate()

        If Not selectedName Is Nothing Then
            Dim found() As TreeNode = tvFeeds.Nodes.Find(selectedName, True)
            If found.Length > 0 Then tvFeeds.SelectedNode = found(0)
        End If
    End Sub

    ''' <summary>
    ''' A feed not (yet) in _allFeeds gets no node.
    ''' </summary>
    Private Sub AddFeedNode(ByVal nodes As TreeNodeCollection, ByVal feedID As Integer)
        Dim lf As ILocalFeed = FindLocalFeed(feedID)
        If lf Is Nothing Then Return
        Dim fn As TreeNode = nodes.Add("f" & feedID, FeedNodeText(lf))
        fn.Tag = feedID
    End Sub

    Private Sub AddSearchNode(ByVal nodes As TreeNodeCollection, ByVal searchID As Integer, ByVal title As String)
        Dim sn As TreeNode = nodes.Add("s" & searchID, title)
        sn.Tag = searchID
        sn.ForeColor = Color.DarkBlue
    End Sub

    Private Function FindLocalFeed(ByVal feedID As Integer) As ILocalFeed
        For Each lf As ILocalFeed In _caller._allFeeds
            If lf.FeedID = feedID Then Return lf
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The feed title, followed by the number of unread items in brackets when there are any.
    ''' </summary>
    Private Function FeedNodeText(ByVal lf As ILocalFeed) As String
        Dim unread As Integer = 0
        For Each lfi As ILocalFeedItem In lf.Items
            If Not lfi.Deleted AndAlso Not lfi.IsRead Then unread += 1
        Next
        If unread > 0 Then Return lf.Title & " (" & unread & ")"
        Return lf.Title
    End Function

    ''' <summary>
    ''' Writes the feed's title and unread count into every node of the feed.
    ''' </summary>
    Public Sub RefreshNodeTitle(ByVal feedID As Integer, ByVal sender As Object)
        If Me.InvokeRequired Then
            Me.Invoke(New RefreshNodeTitleDelegate(AddressOf RefreshNodeTitle), New Object() {feedID, sender})
            Return
        End If
        Dim lf As ILocalFeed = FindLocalFeed(feedID)
        If lf Is Nothing Then Return
        For Each tn As TreeNode In tvFeeds.Nodes.Find("f" & feedID, True)
            tn.Text = FeedNodeText(lf)
        Next
    End Sub

    ''' <summary>
    ''' A feed shows its items in the active items panel; a saved search opens the advanced search
    ''' dialog with its rules.
    ''' </summary>
    Private Sub tvFeeds_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvFeeds.NodeMouseClick
        tvFeeds.SelectedNode = e.Node
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        If e.Node.Name.StartsWith("f") Then
            _caller.ShowFeedInActiveFeedItemsPanel(e.Node)
        ElseIf e.Node.Name.StartsWith("s") Then
            _caller.ShowAdvancedSearchDialog(LoadSearchRules(CInt(e.Node.Tag)), e.Node.Text)
        End If
    End Sub

    Private Sub tvFeeds_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvFeeds.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not tvFeeds.SelectedNode Is Nothing AndAlso tvFeeds.SelectedNode.Name.StartsWith("f") Then
            _caller.ShowFeedInActiveFeedItemsPanel(tvFeeds.SelectedNode)
        End If
    End Sub

    ''' <summary>
    ''' The rules of a saved search, deserialized from searchRules in sequence order.
    ''' </summary>
    Public Function LoadSearchRules(ByVal searchID As Integer) As List(Of SearchWidget.SRule)
        Dim rules As New List(Of SearchWidget.SRule)
        Dim formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        For Each rr As dsHappyFish.searchRulesRow In _caller._dsHF.searchRules.Select("searchID = " & searchID, "searchSequence ASC")
            rules.Add(CType(formatter.Deserialize(New IO.MemoryStream(rr.searchRule)), SearchWidget.SRule))
        Next
        Return rules
    End Function

#End Region

#Region " Called by the main window "

    ''' <summary>
    ''' Opens AddFeedDialog (with the URL filled in when one is given). After a subscription the
    ''' feed list and tree are reloaded, the new feed is shown and, unless downloads were skipped,
    ''' its enclosures are queued.
    ''' </summary>
    Public Sub AddNewFeed(ByVal url As String)
        Dim afd As AddFeedDialog
        If url Is Nothing Then
            afd = New AddFeedDialog(Me)
        Else
            afd = New AddFeedDialog(Me, url)
        End If
        _feedSubscriptionResult = Nothing
        afd.ShowDialog()

        If _feedSubscriptionResult Is Nothing Then Return
        Select Case _feedSubscriptionResult.Result
            Case FeedSubscriptionResult.SubscriptionResults.SuccessSkipDownload, FeedSubscriptionResult.SubscriptionResults.SuccessDoDownload
                _caller.FillAllFeedsList()
                LoadFeeds(Threading.Thread.CurrentThread, False)
                Dim found() As TreeNode = tvFeeds.Nodes.Find("f" & _feedSubscriptionResult.NewlyAddedFeedID, True)
                If found.Length > 0 Then
                    tvFeeds.SelectedNode = found(0)
                    _caller.ShowFeedInActiveFeedItemsPanel(found(0))
                End If
                If _feedSubscriptionResult.Result = FeedSubscriptionResult.SubscriptionResults.SuccessDoDownload Then
                    _caller.DownloadAllNewlyAvailableEnclosuresFromFeed(Threading.Thread.CurrentThread, _feedSubscriptionResult.NewlyAddedFeedID)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Asks for a name and adds an empty group.
    ''' </summary>
    Public Sub AddNewFeedGroup()
        Dim groupName As String = InputBox("Please provide a name for the new feed group.", "New Feed Group").Trim
        If groupName = "" Then Return
        If groupName.Length > 100 Then groupName = groupName.Substring(0, 100)
        Dim gr As dsHappyFish.feedGroupsRow = _caller._dsHF.feedGroups.NewfeedGroupsRow
        gr.groupname = groupName
        _caller._dsHF.feedGroups.AddfeedGroupsRow(gr)
        _caller.UpdateAndFillFeedGroups()
        LoadFeeds(Threading.Thread.CurrentThread, False)
    End Sub

    ''' <summary>
    ''' Opens the selected feed in a new items tab.
    ''' </summary>
    Public Sub ViewFeedInNewPanel()
        If Not tvFeeds.SelectedNode Is Nothing AndAlso tvFeeds.SelectedNode.Name.StartsWith("f") Then
            _caller.ShowFeedInNewViewer(tvFeeds.SelectedNode)
        End If
    End Sub

    ''' <summary>
    ''' Shows the feed of the first item with this title and selects the item in the items panel,
    ''' which shows it and marks it read.
    ''' </summary>
    Public Sub ShowSpecificItem(ByVal title As String)
        For Each lf As ILocalFeed In _caller._allFeeds
            For Each lfi As ILocalFeedItem In lf.Items
                If Not lfi.Deleted AndAlso lfi.Title = title Then
                    Dim found() As TreeNode = tvFeeds.Nodes.Find("f" & lf.FeedID, True)
                    If found.Length = 0 Then Return
                    tvFeeds.SelectedNode = found(0)
                    _caller._persistentFeedItemsPanel.Activate()
                    _caller._persistentFeedItemsPanel.ShowFeedItems(found(0), False)
                    For Each lvi As ListViewItem In _caller._persistentFeedItemsPanel.lvFeedItems.Items
                        If CInt(lvi.Tag) = lfi.ItemID Then
                            lvi.Selected = True
                            lvi.EnsureVisible()
                        End If
                    Next
                    Return
                End If
            Next
        Next
    End Sub

#End Region

#Region " Feed context menu "

    Private Function SelectedFeedID() As Integer
        If tvFeeds.SelectedNode Is Nothing OrElse Not tvFeeds.SelectedNode.Name.StartsWith("f") Then Return 0
        Return CInt(tvFeeds.SelectedNode.Tag)
    End Function

    ''' <summary>
    ''' The menu is for the node under the mouse (else the selected one), which it selects.
    ''' Feed entries show for a feed node; Move To Group also for a saved search; nothing for a group.
    ''' </summary>
    Private Sub cmFeed_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmFeed.Opening
        Dim tn As TreeNode = If(tvFeeds.GetNodeAt(tvFeeds.PointToClient(Control.MousePosition)), tvFeeds.SelectedNode)
        If tn Is Nothing OrElse tn.Name.StartsWith("g") Then
            e.Cancel = True
            Return
        End If
        tvFeeds.SelectedNode = tn
        Dim isFeed As Boolean = tn.Name.StartsWith("f")
        tsmiCheckFeed.Visible = isFeed
        tsmiRefreshFeed.Visible = isFeed
        tsmiOpenInNewTab.Visible = isFeed
        tsmiFeedPreferences.Visible = isFeed
        tsmiDeleteFeed.Visible = isFeed

        tsmiMoveToGroup.DropDownItems.Clear()
        Dim noGroup As ToolStripItem = tsmiMoveToGroup.DropDownItems.Add("(No Group)")
        noGroup.Tag = 0
        For Each gr As dsHappyFish.feedGroupsRow In _caller._dsHF.feedGroups.Select("", "groupname ASC")
            tsmiMoveToGroup.DropDownItems.Add(gr.groupname).Tag = gr.feedgroupid
        Next
        ' The group the node sits in is not offered again.
        Dim currentGroup As Integer = 0
        If Not tn.Parent Is Nothing Then currentGroup = CInt(tn.Parent.Tag)
        For Each tsi As ToolStripItem In tsmiMoveToGroup.DropDownItems
            tsi.Enabled = CInt(tsi.Tag) <> currentGroup
        Next
    End Sub

    Private Sub tsmiCheckFeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCheckFeed.Click
        If SelectedFeedID() <> 0 Then _caller.ManageFeedCheck(New FeedCheckArguments(SelectedFeedID(), True))
    End Sub

    Private Sub tsmiRefreshFeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRefreshFeed.Click
        If SelectedFeedID() = 0 Then Return
        _caller.RefreshFeed(SelectedFeedID())
        _caller.ShowFeedInActiveFeedItemsPanel(tvFeeds.SelectedNode)
    End Sub

    Private Sub tsmiOpenInNewTab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiOpenInNewTab.Click
        ViewFeedInNewPanel()
    End Sub

    Private Sub tsmiFeedPreferences_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFeedPreferences.Click
        If SelectedFeedID() = 0 Then Return
        Dim prefs As New FeedPreferencesPanel(_caller, SelectedFeedID(), False)
        prefs.ShowDialog()
    End Sub

    ''' <summary>
    ''' A node is in at most one group: its membership rows are replaced by one for the chosen
    ''' group, or removed for (No Group).
    ''' </summary>
    Private Sub tsmiMoveToGroup_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsmiMoveToGroup.DropDownItemClicked
        Dim tn As TreeNode = tvFeeds.SelectedNode
        If tn Is Nothing Then Return
        MoveToGroup(CInt(tn.Tag), tn.Name.StartsWith("s"), CInt(e.ClickedItem.Tag))
    End Sub

    Friend Sub MoveToGroup(ByVal memberID As Integer, ByVal isSearch As Boolean, ByVal feedGroupID As Integer)
        For Each mr As dsHappyFish.feedGroupMembershipRow In _caller._dsHF.feedGroupMembership.Select("feedid = " & memberID)
            If mr.issearch = isSearch Then mr.Delete()
        Next
        If feedGroupID <> 0 Then
            Dim nr As dsHappyFish.feedGroupMembershipRow = _caller._dsHF.feedGroupMembership.NewfeedGroupMembershipRow
            nr.feedgroupid = feedGroupID
            nr.feedid = memberID
            nr.issearch = isSearch
            _caller._dsHF.feedGroupMembership.AddfeedGroupMembershipRow(nr)
        End If
        _caller.UpdateAndFillFeedGroupMembership()
        LoadFeeds(Threading.Thread.CurrentThread, False)
    End Sub

    ''' <summary>
    ''' Unsubscribes: the feed's rows and those of its items go from the database. Downloaded
    ''' enclosure files stay on disk.
    ''' </summary>
    Private Sub tsmiDeleteFeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDeleteFeed.Click
        Dim lf As ILocalFeed = FindLocalFeed(SelectedFeedID())
        If lf Is Nothing Then Return
        If MessageBox.Show("Delete the feed """ & lf.Title & """ and all its items?" & vbCrLf & "Downloaded files are kept.", "Delete Feed", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return
        If _caller._feedCheckOrSubscriptionInProgress Then
            MessageBox.Show("Please try your request again once the current feed check is complete.", "Feed Check In Progress", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        DeleteFeed(lf.FeedID)
    End Sub

    Friend Sub DeleteFeed(ByVal feedID As Integer)
        With _caller._dsHF
            For Each ir As dsHappyFish.itemsRow In .items.Select("feedid = " & feedID)
                For Each r As DataRow In .itemCategories.Select("itemid = " & ir.itemid)
                    r.Delete()
                Next
                For Each r As DataRow In .itemSynchronizations.Select("itemid = " & ir.itemid)
                    r.Delete()
                Next
                ir.Delete()
            Next
            For Each r As DataRow In .feedCategories.Select("feedid = " & feedID)
                r.Delete()
            Next
            For Each r As DataRow In .feedSynchronizations.Select("feedid = " & feedID)
                r.Delete()
            Next
            For Each r As dsHappyFish.feedGroupMembershipRow In .feedGroupMembership.Select("feedid = " & feedID)
                If Not r.issearch Then r.Delete()
            Next
            For Each r As DataRow In .feeds.Select("feedid = " & feedID)
                r.Delete()
            Next
        End With
        _caller.UpdateAndFillItemCategories()
        _caller.UpdateAndFillItemSyncs()
        _caller.UpdateAndFillItems()
        _caller.UpdateAndFillFeedCategories()
        _caller.UpdateAndFillFeedSyncs()
        _caller.UpdateAndFillFeedGroupMembership()
        _caller.UpdateAndFillFeeds()
        _caller.FillAllFeedsList()
        LoadFeeds(Threading.Thread.CurrentThread, False)
        For Each dc As WeifenLuo.WinFormsUI.DockContent In _caller._dockPanel.Contents
            If TypeOf dc Is FeedItemsPanel AndAlso CType(dc, FeedItemsPanel)._localFeedIDOfInterest = feedID Then
                CType(dc, FeedItemsPanel)._localFeedIDOfInterest = 0
                CType(dc, FeedItemsPanel).RefreshDisplayedItems(Threading.Thread.CurrentThread, False)
            End If
        Next
    End Sub

#End Region

End Class
