Imports System.Linq
Imports System.Net
Imports System.Reflection
Imports HappyFish
Imports HappyFishDataSource
Imports SearchWidget

''' <summary>
''' Feeds, items, searches and groups through the main window's panels, against an RSS file served
''' on 127.0.0.1. Dialogs the program opens are answered by a timer, as a user would.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class FeedTests
    Implements IDisposable

    ''' <summary>
    ''' A local HTTP server that serves the current _rss at /feed.xml.
    ''' </summary>
    Private ReadOnly _listener As New HttpListener
    ''' <summary>
    ''' Serve reads _rss on each request, so a test can assign it again to change what the next
    ''' check finds. It starts with two items.
    ''' </summary>
    Private _rss As String = Rss(Item("Banana bread", "b1", "yellow cake"), Item("Apple pie", "a1", "red fruit"))
    Private ReadOnly _url As String
    ''' <summary>
    ''' The data file sits in its own GUID-named folder, which Dispose deletes.
    ''' </summary>
    Private ReadOnly _file As String = Path.Combine(Path.GetTempPath(), "hf-" & Guid.NewGuid().ToString("N"), "hf.sdf")
    Private ReadOnly _main As frmMain

    Public Sub New()
        ' Port 0 lets the system pick a free loopback port. The probe only learns the number
        ' before HttpListener takes it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        _url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        _listener.Prefixes.Add(_url)
        _listener.Start()
        _listener.BeginGetContext(AddressOf Serve, Nothing)

        ' The program's own default instance: AddFeedDialog works through it.
        Dim forms As Object = GetType(frmMain).Assembly.GetType("HappyFish.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        _main = CType(forms.GetType().GetProperty("frmMain").GetValue(forms), frmMain)
        ' Reading Handle creates the window as a native window without showing it.
        Dim handle As IntPtr = _main.Handle
        _main._dsConfig = New HFDataSetConfiguration(_file, False, True, False)
        _main._dsHF = _main._dsConfig.HFDataSet
        _main._appSettings = New ApplicationSettings(_main._dsHF, _main._dsConfig.taAppSettings)
        ' Feed checks then do not announce their results with a window.
        _main._appSettings.SuppressFeedCheckResultNotification = True
        ' The feed list is built from the empty data set before any subscription.
        _main.FillAllFeedsList()
        ' Shown as the window it docks into is: its list then has a handle to select and sort in.
        _main._persistentFeedItemsPanel.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
        ' Closing the listener ends the pending BeginGetContext; the resulting error in Serve is
        ' swallowed.
        _listener.Close()
        Try
            Directory.Delete(Path.GetDirectoryName(_file), True)
        Catch
        End Try
    End Sub

    Private Sub Serve(ar As IAsyncResult)
        Try
            Dim ctx As HttpListenerContext = _listener.EndGetContext(ar)
            ' Re-armed at once so the next request is accepted while this one is written.
            _listener.BeginGetContext(AddressOf Serve, Nothing)
            ' Only /feed.xml gets the current _rss. Any other path, such as nofeed in
            ' BadUrl_AddsNothing, gets a 404 with a short text.
            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(If(ctx.Request.Url.AbsolutePath = "/feed.xml", _rss, "no such page"))
            If ctx.Request.Url.AbsolutePath <> "/feed.xml" Then ctx.Response.StatusCode = 404
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The text goes in unescaped, so callers pass entities such as &amp;lt; when the XML should
    ''' carry markup as text.
    ''' </summary>
    Private Shared Function Item(title As String, guid As String, description As String) As String
        Return "<item><title>" & title & "</title><guid>" & guid & "</guid><description>" & description & "</description></item>"
    End Function

    ''' <summary>
    ''' The channel is always titled Test Feed. In the tests below, the tree shows it as "Test Feed
    ''' (n)", where n follows the unread, undeleted items.
    ''' </summary>
    Private Shared Function Rss(ParamArray items As String()) As String
        Return "<?xml version=""1.0""?><rss version=""2.0""><channel><title>Test Feed</title><link>http://127.0.0.1/</link><description>test</description>" & String.Concat(items) & "</channel></rss>"
    End Function

    ''' <summary>
    ''' Casts each row of a typed table to its row class so LINQ can query it.
    ''' </summary>
    Private Shared Function Rows(Of T)(table As DataTable) As IEnumerable(Of T)
        Return table.Rows.Cast(Of T)()
    End Function

    Private Shared Function Friendly(Of T)(owner As Object, name As String) As T
        ' Reads a property by name, public or not, through reflection; an unknown name makes the
        ' call throw.
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>A click on the list's column header: the ListView raises ColumnClick to the handlers joined to it.</summary>
    Private Shared Sub ColumnClick(lv As ListView, col As Integer)
        ' OnColumnClick is protected, so it is invoked by reflection; col is the column index.
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lv, New Object() {New ColumnClickEventArgs(col)})
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers what it opens: InputBoxes get answer, message boxes are
    ''' closed, AddFeedDialog gets OK once (then Cancel if it stays open), AdvancedSearch goes to
    ''' search. Answers are posted, so the dialogs they open are answered in turn.
    ''' </summary>
    Private Shared Sub Answering(answer As String, action As Action, Optional search As Action(Of Form) = Nothing)
        ' busy holds forms whose answer is posted but has not run yet, so later ticks do not post
        ' a second answer to the same form.
        Dim busy As New List(Of Form), okPressed As Boolean = False
        ' A Windows Forms timer ticks on the UI thread only while messages are pumped, which the
        ' modal dialogs opened by action do.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' A snapshot, since OpenForms changes as answered dialogs close and
                               ' new ones open.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   Dim answerIt As Action = Nothing
                                   If TypeOf f Is AddFeedDialog Then
                                       answerIt = Sub()
                                                      Dim button As String = If(okPressed, "btnCancel", "btnOK")
                                                      okPressed = True
                                                      CType(f.Controls.Find(button, True)(0), Button).PerformClick()
                                                  End Sub
                                   ElseIf f.GetType().FullName.Contains("MessageBox") Then
                                       answerIt = AddressOf f.Close
                                   ElseIf f.GetType() Is GetType(Form) Then
                                       answerIt = Sub()
                                                      f.Controls.OfType(Of TextBox)().First().Text = answer
                                                      f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                  End Sub
                                   ElseIf TypeOf f Is AdvancedSearch AndAlso search IsNot Nothing Then
                                       answerIt = Sub() search(f)
                                   End If
                                   If answerIt Is Nothing OrElse busy.Contains(f) Then Continue For
                                   busy.Add(f)
                                   ' The tick handler returns at once. If the posted answer opens
                                   ' a modal dialog, that dialog's message loop keeps the timer
                                   ' ticking.
                                   f.BeginInvoke(New MethodInvoker(Sub()
                                                                       answerIt()
                                                                       busy.Remove(f)
                                                                   End Sub))
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            ' Disposing the timer stops it, so no answer is posted after action returns.
            t.Dispose()
        End Try
    End Sub

    Private Function Subscribe() As Integer
        ' AddNewFeed opens AddFeedDialog, which the timer answers; any InputBox that opens gets
        ' the empty answer.
        Answering("", Sub() _main._persistentFeedPanel.AddNewFeed(_url & "feed.xml"))
        ' Single fails the test when the subscription stored no feed or more than one.
        Return Rows(Of dsHappyFish.feedsRow)(_main._dsHF.feeds).Single().feedid
    End Function

    Private ReadOnly Property Tree As TreeView
        Get
            Return Friendly(Of TreeView)(_main._persistentFeedPanel, "tvFeeds")
        End Get
    End Property

    Private Function StoredItems() As dsHappyFish.itemsDataTable
        ' A new configuration over the same file reads the stored rows, so assertions see what
        ' reached disk instead of the window's in-memory data set.
        Return New HFDataSetConfiguration(_file, False, False, False).HFDataSet.items
    End Function

    <Fact>
    Public Sub Subscribe_PutsFeedAndItemsInDatasetAndTree()
        Dim feedID As Integer = Subscribe()

        Assert.Equal("Test Feed", Rows(Of dsHappyFish.feedsRow)(_main._dsHF.feeds).Single().title)
        Assert.Equal({"Apple pie", "Banana bread"}, Rows(Of dsHappyFish.itemsRow)(StoredItems()).Select(Function(r) r.title).OrderBy(Function(s) s).ToArray())
        ' Feed nodes are named "f" plus the feed id, and the text counts the two new items.
        Assert.Equal("Test Feed (2)", Tree.Nodes.Find("f" & feedID, True).Single().Text)
    End Sub

    <Fact>
    Public Sub BadUrl_AddsNothing()
        Answering("", Sub() _main._persistentFeedPanel.AddNewFeed(_url & "nofeed"))

        ' nofeed gets a 404, so the subscription ends as Canceled and neither the data set nor the
        ' tree gains an entry.
        Assert.Equal(FeedSubscriptionResult.SubscriptionResults.Canceled, _main._persistentFeedPanel._feedSubscriptionResult.Result)
        Assert.Equal(0, _main._dsHF.feeds.Count)
        Assert.Equal(0, Tree.Nodes.Count)
    End Sub

    <Fact>
    Public Sub Check_FindsItemAddedSince()
        Dim feedID As Integer = Subscribe()
        _rss = Rss(Item("Banana bread", "b1", "yellow cake"), Item("Apple pie", "a1", "red fruit"), Item("Cherry tart", "c1", "new"))
        ' Keep the last 2 items: the check that brings the third deletes the first.
        _main._allFeeds(0).AutoDeleteType = HFInterfaces.IApplicationSettings.AutoDeleteTypes.HISTORY_SIZE
        _main._allFeeds(0).KeepCount = 2

        ' The check is not finished when ManageFeedCheck returns. The loop pumps until the
        ' in-progress flag clears or 30 s pass, and a timeout is left to the asserts below.
        _main.ManageFeedCheck(New FeedCheckArguments(feedID, True))
        Dim until As Date = Now.AddSeconds(30)
        Do While _main._feedCheckOrSubscriptionInProgress AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop

        Assert.Contains("Cherry tart", Rows(Of dsHappyFish.itemsRow)(StoredItems()).Select(Function(r) r.title))
        ' Three rows stay in the file, one of them flagged deleted rather than removed, while the
        ' tree still counts two.
        Assert.Equal(3, StoredItems().Count)
        Assert.Equal(1, Rows(Of dsHappyFish.itemsRow)(StoredItems()).Count(Function(r) r.deleted = 1))
        Assert.Equal("Test Feed (2)", Tree.Nodes.Find("f" & feedID, True).Single().Text)
    End Sub

    <Fact>
    Public Sub ReadUnreadDelete_ChangeTheRows()
        Dim feedID As Integer = Subscribe()
        Dim fip As FeedItemsPanel = _main._persistentFeedItemsPanel
        fip.ShowFeedItems(Tree.Nodes.Find("f" & feedID, True).Single(), False)
        Dim lv As ListView = Friendly(Of ListView)(fip, "lvFeedItems")
        Assert.Equal(2, lv.Items.Count)
        ' The list item's Tag holds the item's id.
        Dim id As Integer = CInt(lv.Items(0).Tag)

        ' Selecting the row alone marks it read, both in the file and in the panel caption's
        ' count.
        lv.Items(0).Selected = True
        Assert.Equal(1, Rows(Of dsHappyFish.itemsRow)(StoredItems()).Single(Function(r) r.itemid = id).isread)
        Assert.Equal("Test Feed (1)", fip.Text)

        Friendly(Of ToolStripMenuItem)(fip, "tsmiMarkSelectedUnread").PerformClick()
        Assert.Equal(0, Rows(Of dsHappyFish.itemsRow)(StoredItems()).Single(Function(r) r.itemid = id).isread)
        Assert.Equal("Test Feed (2)", Tree.Nodes.Find("f" & feedID, True).Single().Text)

        Friendly(Of ToolStripMenuItem)(fip, "tsmiSelectAll").PerformClick()
        ' Select All and then Delete Checked removes every row from the list. In the file each row
        ' stays, with deleted set to 1.
        Friendly(Of ToolStripMenuItem)(fip, "tsmiDeleteCheckedItems").PerformClick()
        Assert.Equal(0, lv.Items.Count)
        Assert.All(Rows(Of dsHappyFish.itemsRow)(StoredItems()), Sub(r) Assert.Equal(1, r.deleted))
    End Sub

    <Fact>
    Public Sub ColumnClick_SortsByTitle()
        Dim feedID As Integer = Subscribe()
        Dim fip As FeedItemsPanel = _main._persistentFeedItemsPanel
        fip.ShowFeedItems(Tree.Nodes.Find("f" & feedID, True).Single(), False)
        Dim lv As ListView = Friendly(Of ListView)(fip, "lvFeedItems")
        ' The Title column is looked up by its header text, so its index does not depend on the
        ' column order.
        Dim col As Integer = lv.Columns.Cast(Of ColumnHeader)().Single(Function(c) c.Text = "Title").Index
        Dim titles = Function() lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(col).Text).ToArray()

        ' A first click on the column sorts ascending, and a second click on the same column
        ' reverses the order.
        ColumnClick(lv, col)
        Assert.Equal({"Apple pie", "Banana bread"}, titles())
        ColumnClick(lv, col)
        Assert.Equal({"Banana bread", "Apple pie"}, titles())
    End Sub

    <Fact>
    Public Sub SearchWithTwoRules_FindsItems_AndSavedComesBackWithItsRules()
        Subscribe()
        ' Title contains "a" matches both items, and description contains "red" matches only Apple
        ' pie, so the two rules joined by "and" leave Apple pie.
        Dim r1 As New SRule With {.FilterType = SRule.FilterTypes.Text, .FilterTypeText = "Item title", .FilterOperator = "contains", .FilterCriterion = "a", .FilterLogicalOperator = "where", .FilterSequence = 1}
        Dim r2 As New SRule With {.FilterType = SRule.FilterTypes.Text, .FilterTypeText = "Item description", .FilterOperator = "contains", .FilterCriterion = "red", .FilterLogicalOperator = "and", .FilterSequence = 2}

        ' The callback fills and runs the dialog. The name prompt that Save opens is answered "Red
        ' things" by the timer.
        Answering("Red things", Sub() _main.ShowAdvancedSearchDialog(Nothing, Nothing),
                  Sub(f)
                      Friendly(Of SearchRuleControl)(f, "srchRuleCtrl1").SrchRule = r1
                      Friendly(Of Button)(f, "btnAnd").PerformClick()
                      ' The second rule control, which appears after And is pressed, is read as a
                      ' field, not as a property.
                      Dim ctrl2 = CType(f.GetType().GetField("srchRuleCtrl2", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), SearchRuleControl)
                      ctrl2.SrchRule = r2
                      Friendly(Of Button)(f, "btnFind").PerformClick()
                      Friendly(Of Button)(f, "btnSaveSearch").PerformClick()
                      f.Close()
                  End Sub)

        Dim lv As ListView = Friendly(Of ListView)(_main._persistentFeedItemsPanel, "lvFeedItems")
        Assert.Equal("Apple pie", lv.Items.Cast(Of ListViewItem)().Single().SubItems(1).Text)
        Dim search As dsHappyFish.searchesRow = Rows(Of dsHappyFish.searchesRow)(New HFDataSetConfiguration(_file, False, False, False).HFDataSet.searches).Single()
        Assert.Equal("Red things", Tree.Nodes.Find("s" & search.searchID, True).Single().Text)
        ' The rules are loaded before the second save attempt, so the final comparison shows what
        ' the first save stored.
        Dim rules As List(Of SRule) = _main._persistentFeedPanel.LoadSearchRules(search.searchID)

        ' The same title again is refused; the stored search stays the only one.
        Answering("Red things", Sub() _main.ShowAdvancedSearchDialog(Nothing, Nothing),
                  Sub(f)
                      Friendly(Of Button)(f, "btnSaveSearch").PerformClick()
                      f.Close()
                  End Sub)
        ' Both the file and the in-memory data set still hold one search.
        Assert.Equal(1, New HFDataSetConfiguration(_file, False, False, False).HFDataSet.searches.Count)
        Assert.Equal(1, _main._dsHF.searches.Count)
        ' Each rule is flattened to type|operator|criterion|logical operator, in the order
        ' LoadSearchRules returns them.
        Assert.Equal({"Item title|contains|a|where", "Item description|contains|red|and"},
                     rules.Select(Function(r) r.FilterTypeText & "|" & r.FilterOperator & "|" & r.FilterCriterion & "|" & r.FilterLogicalOperator).ToArray())
    End Sub

    <Fact>
    Public Sub Group_HoldsItsFeed()
        Dim feedID As Integer = Subscribe()
        ' The group name prompt gets "Cooking" from the timer.
        Answering("Cooking", Sub() _main._persistentFeedPanel.AddNewFeedGroup())
        Dim groupID As Integer = Rows(Of dsHappyFish.feedGroupsRow)(_main._dsHF.feedGroups).Single().feedgroupid

        ' The menu is the feed's, opened over its node while the group is selected.
        Tree.SelectedNode = Tree.Nodes.Find("g" & groupID, True).Single()
        ' Two pixels into the feed node's bounds, so the point lies on the node. The cursor is set
        ' to the same point on screen, where a right-click would have left it.
        Dim at As Drawing.Point = Tree.Nodes.Find("f" & feedID, True).Single().Bounds.Location + New Drawing.Size(2, 2)
        Cursor.Position = Tree.PointToScreen(at)
        Friendly(Of ContextMenuStrip)(_main._persistentFeedPanel, "cmFeed").Show(Tree, at)
        ' The move submenu lists groups by name, and the "Cooking" entry is clicked.
        Friendly(Of ToolStripMenuItem)(_main._persistentFeedPanel, "tsmiMoveToGroup").DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Cooking").PerformClick()

        ' The only top-level node is now the group, holding the feed node, and the stored member
        ' row links the two ids.
        Dim groupNode As TreeNode = Tree.Nodes.Cast(Of TreeNode)().Single()
        Assert.Equal("Cooking", groupNode.Text)
        Assert.Equal("f" & feedID, groupNode.Nodes.Cast(Of TreeNode)().Single().Name)
        Dim member As dsHappyFish.feedGroupMembersRow = Rows(Of dsHappyFish.feedGroupMembersRow)(New HFDataSetConfiguration(_file, False, False, False).HFDataSet.feedGroupMembers).Single()
        Assert.Equal(groupID, member.feedgroupid)
        Assert.Equal(feedID, member.feedid)
    End Sub

    <Fact>
    Public Sub DeleteFeed_RemovesItsRowsAndNode()
        Dim feedID As Integer = Subscribe()

        ' DeleteFeed is non-public and is invoked by reflection with the feed id.
        _main._persistentFeedPanel.GetType().GetMethod("DeleteFeed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(_main._persistentFeedPanel, New Object() {feedID})

        Dim stored As dsHappyFish = New HFDataSetConfiguration(_file, False, False, False).HFDataSet
        Assert.Equal(0, stored.feeds.Count)
        Assert.Equal(0, stored.items.Count)
        Assert.Equal(0, Tree.Nodes.Count)
    End Sub

    <Fact>
    Public Sub ShowSpecificItem_SelectsAndReadsIt()
        ' An author and a publication date are appended inside the item, before its closing tag.
        _rss = Rss(Item("Apple pie", "a1", "red fruit").Replace("</item>", "<author>a5@x.org</author><pubDate>Mon, 01 Jan 2024 10:00:00 GMT</pubDate></item>"))
        Subscribe()

        ' The item is found by its title alone.
        _main._persistentFeedPanel.ShowSpecificItem("Apple pie")

        Dim lv As ListView = Friendly(Of ListView)(_main._persistentFeedItemsPanel, "lvFeedItems")
        Assert.Equal("Apple pie", lv.SelectedItems(0).SubItems(1).Text)
        Assert.Equal(1, Rows(Of dsHappyFish.itemsRow)(StoredItems()).Single(Function(r) r.title = "Apple pie").isread)
        ' The item page names the author and the date.
        Dim page As String = CStr(GetType(FeedItemsPanel).GetField("_tempHTMLFilePath", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_main._persistentFeedItemsPanel))
        ' The expected text is the UTC time converted to local time and formatted with the default
        ' ToString, so the page has to use the same zone and culture.
        Assert.Contains("posted by: a5@x.org on " & New Date(2024, 1, 1, 10, 0, 0, DateTimeKind.Utc).ToLocalTime().ToString(), File.ReadAllText(page))
    End Sub

    <Fact>
    Public Sub FeedMarkup_IsEncodedOnTheFeedPage_AndKeptOutOfLocalRightsOnTheItemPage()
        ' The entities make both descriptions arrive as markup text: the feed's bold "Bakery" and
        ' the item's bold "red".
        _rss = Rss(Item("Apple pie", "a1", "&lt;b&gt;red&lt;/b&gt; fruit")).Replace("<description>test</description>", "<description>&lt;b&gt;Bakery&lt;/b&gt;</description>")
        Dim feedID As Integer = Subscribe()
        Dim fip As FeedItemsPanel = _main._persistentFeedItemsPanel
        ' The panel's temporary HTML page, read after each Show call below.
        Dim page As String = CStr(GetType(FeedItemsPanel).GetField("_tempHTMLFilePath", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fip))

        ' With True as the second argument the feed page is shown, and its description must appear
        ' there still encoded.
        fip.ShowFeedItems(Tree.Nodes.Find("f" & feedID, True).Single(), True)
        Assert.Contains("<br />&lt;b&gt;Bakery&lt;/b&gt;", File.ReadAllText(page))

        _main._persistentFeedPanel.ShowSpecificItem("Apple pie")
        ' The page opens with the mark-of-the-web comment (14 is the length of "about:internet"),
        ' which places it in the Internet zone; the item's markup is kept as HTML.
        Assert.StartsWith("<!-- saved from url=(0014)about:internet -->", File.ReadAllText(page))
        Assert.Contains("<b>red</b> fruit", File.ReadAllText(page))
    End Sub

    <Fact>
    Public Sub UrlBox_KeepsItsEditingKeys()
        Dim box As TextBox = Friendly(Of ToolStripTextBox)(_main._persistentFeedItemsPanel, "txtURL").TextBox
        box.Text = "xhttp://127.0.0.1/"
        box.SelectionStart = 0
        ' A WM_KEYDOWN for Delete is sent straight to the box's WndProc with the caret at 0, so
        ' the leading "x" goes only if the box handles the key itself.
        Dim keyDown As Message = Message.Create(box.Handle, &H100, New IntPtr(Keys.Delete), IntPtr.Zero)
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {keyDown})
        Assert.Equal("http://127.0.0.1/", box.Text)
    End Sub

    <Fact>
    Public Sub ItemDateInUsZone_IsStoredAsItsInstant()
        ' EST is five hours behind UTC, so 04:00 EST must be stored as the instant 09:00 UTC.
        _rss = Rss(Item("Apple pie", "a1", "red fruit").Replace("</item>", "<pubDate>Tue, 10 Jun 2003 04:00:00 EST</pubDate></item>"))
        Subscribe()

        Assert.Equal(New Date(2003, 6, 10, 9, 0, 0, DateTimeKind.Utc), Rows(Of dsHappyFish.itemsRow)(StoredItems()).Single().pubdate.ToUniversalTime())
    End Sub

    <Fact>
    Public Sub CategoryWithoutDomain_IsStoredWithEmptyDomain()
        Dim cats As String = "<category domain=""x"">Food</category><category>Cakes</category>"
        ' Both the channel and the item carry the two categories, one with a domain and one
        ' without it.
        _rss = Rss(Item("Apple pie", "a1", "red fruit").Replace("</item>", cats & "</item>")).Replace("<description>test</description>", "<description>test</description>" & cats)
        Subscribe()

        Dim stored As dsHappyFish = New HFDataSetConfiguration(_file, False, False, False).HFDataSet
        ' A category without a domain is stored with an empty domain, which shows as "Cakes|".
        Assert.Equal({"Cakes|", "Food|x"}, Rows(Of dsHappyFish.feedCategoriesRow)(stored.feedCategories).Select(Function(r) r.category & "|" & r.domain).OrderBy(Function(s) s).ToArray())
        Assert.Equal({"Cakes|", "Food|x"}, Rows(Of dsHappyFish.itemCategoriesRow)(stored.itemCategories).Select(Function(r) r.category & "|" & r.domain).OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub QuickSearch_OnItemCategoryAlone_ListsTheItemsInIt()
        _rss = Rss(Item("Banana bread", "b1", "yellow cake").Replace("</item>", "<category>Baking</category></item>"), Item("Apple pie", "a1", "red fruit"))
        Subscribe()
        ' Only the item-category option stays checked, so the search looks at categories alone.
        For Each name As String In {"tsmiQuickSearchTitle", "tsmiQuickSearchDescription", "tsmiQuickSearchAuthor", "tsmiQuickSearchItemCategory"}
            Friendly(Of ToolStripMenuItem)(_main, name).Checked = name.EndsWith("Category")
        Next
        Friendly(Of ToolStripComboBox)(_main, "cboQuickSearchString").Text = "Baking"

        Friendly(Of ToolStripButton)(_main, "tsbQuickSearch").PerformClick()

        Dim lv As ListView = Friendly(Of ListView)(_main._persistentFeedItemsPanel, "lvFeedItems")
        ' Only Banana bread carries the Baking category, so it is the one listed.
        Assert.Equal("Banana bread", lv.Items.Cast(Of ListViewItem)().Single().SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub DownloadedItem_OpensOnDoubleClick_AndIsNotFetchedAgain()
        Dim feedID As Integer = Subscribe()
        Dim lfi As HFInterfaces.ILocalFeedItem = _main._allFeeds(0).Items.Single(Function(i) i.Title = "Apple pie")
        ' The item is made to look already downloaded: it gets an enclosure URL, an existing local
        ' file and the Downloaded state.
        lfi.EnclosureURL = _url & "pie.mp3"
        lfi.EnclosureLocalPath = Path.Combine(Path.GetDirectoryName(_file), "pie.mp3")
        File.WriteAllText(lfi.EnclosureLocalPath, "mp3")
        lfi.EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Downloaded
        Dim fip As FeedItemsPanel = _main._persistentFeedItemsPanel
        fip.ShowFeedItems(Tree.Nodes.Find("f" & feedID, True).Single(), False)
        Dim lv As ListView = Friendly(Of ListView)(fip, "lvFeedItems")
        lv.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "Apple pie").Selected = True

        ' Getting checked enclosures then queues nothing, so the download list stays empty.
        Friendly(Of ToolStripMenuItem)(fip, "tsmiGetCheckedEnclosures").PerformClick()
        Assert.Equal(0, Friendly(Of GlacialComponents.Controls.GlacialList)(_main._persistentDownloadMonitorPanel, "glvDownloads").Items.Count)

        ' A double-click opens the file; Mono has none to open it with, and the program says so.
        Dim boxes As New List(Of String)
        Using ServicesTests.StartClosingMessageBoxes(boxes)
            ' OnDoubleClick is protected and is invoked by reflection while the item is still
            ' selected.
            lv.GetType().GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lv, New Object() {EventArgs.Empty})
        End Using
        Assert.Equal({"Error opening file..."}, boxes.ToArray())
    End Sub

    <Fact>
    Public Sub HideReadItems_NewTabTellsTheSetting()
        ' With ShowUnreadOnly on, a new tab's toggle button has to offer to show read items again.
        _main._appSettings.ShowUnreadOnly = True
        _main._dockPanel.CreateControl() ' made as on the shown main window

        Friendly(Of ToolStripMenuItem)(_main, "mnuFile_NewBrowsingTab").PerformClick()

        ' The last FeedItemsPanel in the dock contents is the tab just added, and it differs from
        ' the persistent panel.
        Dim tab As FeedItemsPanel = _main._dockPanel.Contents.OfType(Of FeedItemsPanel)().Last()
        Assert.NotSame(_main._persistentFeedItemsPanel, tab)
        Assert.Equal("Show Read Items", Friendly(Of ToolStripButton)(tab, "btnHideReadItems").Text)
    End Sub

End Class
