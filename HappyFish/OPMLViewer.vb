' Lets the user open an OPML outline from a local path or a remote address and shows its head
' fields as text and its outlines as a checkable tree. Checked feeds are then subscribed on a
' background thread. LoadOPMLDoc reads and sanitises the text and parses it into _opmlXMLDoc.
' GetOPMLContent and the recursive BuildTree then fill the tree, with each node's Tag holding its
' feed URL. btnAddFeeds_Click locks the UI, gathers checked nodes and hands them to
' ManageRegisterSelectedFeeds, which calls RegisterSelectedFeeds per node and finally marshals
' RegisterFeedsComplete back to the UI thread to unlock it and report results.
Imports System.IO
Imports System.Xml
Imports WeifenLuo.WinFormsUI

Public Class OPMLViewer

    'Delegates
    Public Delegate Sub WriteToStatusBarDelegate(ByVal Sender As Object, ByVal Message As String)
    ''' <summary>
    ''' Signature used with BeginInvoke so the registration loop runs off the UI thread.
    ''' </summary>
    Public Delegate Sub ManageRegisterSelectedFeedsDelegate(ByVal checkedNodes As List(Of TreeNode))
    Public Delegate Sub ShowFeedConfigDialogDelegate(ByVal newFeedID As Integer)
    Private Delegate Sub RegisterFeedsCompleteDelegate()

    'Class Vars
    Private _opmlXMLDoc As XmlDocument
    ''' <summary>
    ''' Set by any successful registration; RegisterFeedsComplete reads it to choose between
    ''' refreshing lists and reporting that nothing was added.
    ''' </summary>
    Private _newFeedsAdded As Boolean = False
    ''' <summary>
    ''' Chosen by the Yes/No prompt before each run; when true, a preferences dialog is shown for
    ''' every feed added.
    ''' </summary>
    Private _configureFeedOnAdd As Boolean = False
    Private _caller As frmMain
    ''' <summary>
    ''' Display texts of nodes whose feeds failed, rebuilt at the start of each registration run.
    ''' </summary>
    Private _failedRegistrations As List(Of String)
    Private _currentDockState As DockState

    Public Sub New(ByVal Caller As frmMain)

        InitializeComponent()
        _caller = Caller

    End Sub

    ''' <summary>
    ''' Entry point for an outside caller: fills the path box with the given address and loads it as
    ''' if View were clicked.
    ''' </summary>
    Public Sub LoadOPMLDocFromOneClick(ByVal opmlURL As String)
        txtFilePath.Text = opmlURL
        LoadOPMLDoc()
    End Sub

    Private Sub LoadOPMLDoc()
        Try
            _opmlXMLDoc = New XmlDocument
            ' No resolver is set, so the parser fetches no external DTDs or entities while
            ' loading.
            _opmlXMLDoc.XmlResolver = Nothing
            Dim opmlFileMaterial As String
            ' A text that does not form an absolute URI throws here and lands in the outer Catch,
            ' which shows the format error.
            Dim filePath As New Uri(txtFilePath.Text.Trim)
            If filePath.IsFile Then
                Dim fileReader As New System.IO.StreamReader(txtFilePath.Text.Trim)
                opmlFileMaterial = fileReader.ReadToEnd
                fileReader.Close()
                fileReader = Nothing
            Else

                ' Remote failures get their own message and leave before parsing, so the outer
                ' format error is not shown too.
                Try
                    Dim remoteResponse As Net.WebResponse = Net.WebRequest.Create(filePath).GetResponse
                    Dim remoteReader As New System.IO.StreamReader(remoteResponse.GetResponseStream())
                    opmlFileMaterial = remoteReader.ReadToEnd
                    remoteReader.Close()
                    remoteReader = Nothing
                    remoteResponse.Close()
                    remoteResponse = Nothing

                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                    MessageBox.Show("The remote file could not be loaded.  The server may not be accessable or the address may be wrong." + vbNewLine + "Please check the address and try again.  Be sure to use the full address (i.e. http://...)", "Error accessing remote file...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End Try

            End If
            ' Bare ampersands, common in feed query strings, would make LoadXml throw. Each one
            ' that starts no entity is escaped, so "a=1&b=2" becomes "a=1&amp;b=2".
            opmlFileMaterial = System.Text.RegularExpressions.Regex.Replace(opmlFileMaterial, "&(?!(amp|lt|gt|quot|apos|#[0-9]+|#x[0-9a-fA-F]+);)", "&amp;")

            _opmlXMLDoc.LoadXml(opmlFileMaterial)
            GetOPMLContent()
        Catch ex As Exception
            MessageBox.Show("There was an error reading the file.  It may be that the format is not recognized.", "Import Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Runs after both the success and error paths, though not after the early Exit Sub on a
        ' remote failure.
        _currentDockState = Me.DockState
    End Sub

    Private Sub GetOPMLContent()

        ' Clears the previous outline so loading a second file replaces rather than appends.
        tvOPML.Nodes.Clear()

        Dim headNodes As XmlNodeList = _opmlXMLDoc.SelectNodes("//head")
        For Each headNode As XmlNode In headNodes
            ' The header is reset for each head element, so if several exist only the last one's
            ' fields remain shown.
            txtDirectoryInfo.Text = "OPML Info" + vbNewLine
            For Each child As XmlNode In headNode.ChildNodes
                With txtDirectoryInfo
                    ' Capitalises the first letter of each head element name, so <dateCreated>
                    ' shows as "DateCreated: " plus its text.
                    .Text += CStr(Char.ToUpper(CChar(child.Name.Substring(0)))) + child.Name.Substring(1) + ": " + child.InnerText + vbNewLine
                End With
            Next
        Next

        Dim bodyNodes As XmlNodeList = _opmlXMLDoc.SelectNodes("//body")
        For Each bodyNode As XmlNode In bodyNodes
            For Each child As XmlNode In bodyNode.ChildNodes
                ' Each direct child of body becomes one root of the tree, with nesting handled by
                ' BuildTree's recursion.
                Dim node As TreeNode = BuildTree(child)
                tvOPML.Nodes.Add(node)
            Next
        Next

        ' Checkboxes are switched on only after the tree is filled.
        tvOPML.CheckBoxes = True
        tvOPML.ExpandAll()

    End Sub

    ''' <summary>
    ''' Builds a TreeNode from an outline element and recurses into its children. text or title sets
    ''' the label and url or xmlUrl appends " (url)" and sets Tag, so attribute order matters: for
    ''' text="News" xmlUrl="feed.rss" the label is "News (feed.rss)", but if xmlUrl came first, text
    ''' would overwrite the suffix. Nodes without a URL keep a Nothing Tag and act as folders.
    ''' </summary>
    Private Function BuildTree(ByVal Node As XmlNode) As TreeNode
        Dim mainNode As New TreeNode
        For Each mainAttribute As XmlNode In Node.Attributes
            If mainAttribute.Name = "text" Or mainAttribute.Name = "title" Then
                mainNode.Text = mainAttribute.InnerText
            End If
            If mainAttribute.Name = "url" Or mainAttribute.Name = "xmlUrl" Then
                mainNode.Text += " (" + mainAttribute.InnerText + ")"
                mainNode.Tag = mainAttribute.InnerText
            End If
        Next
        For Each childNode As XmlNode In Node.ChildNodes
            Dim childTreeNode As New TreeNode
            For Each childAttribute As XmlNode In childNode.Attributes
                If childAttribute.Name = "text" Or childAttribute.Name = "title" Then
                    childTreeNode.Text = childAttribute.InnerText
                End If
                If childAttribute.Name = "url" Or childAttribute.Name = "xmlUrl" Then
                    childTreeNode.Text += " (" + childAttribute.InnerText + ")"
                    childTreeNode.Tag = childAttribute.InnerText
                End If
            Next
            ' Children are added through the recursive call, which applies the same attribute
            ' rules at every depth.
            mainNode.Nodes.Add(BuildTree(childNode))
        Next
        Return mainNode
    End Function

    ''' <summary>
    ''' Callable from any thread: off the UI thread it re-enters itself through Invoke. The message
    ''' "Ready" also triggers a reload of the main form's persistent feed panel, with errors only
    ''' logged.
    ''' </summary>
    Private Sub WriteToStatusBar(ByVal Sender As Object, ByVal Message As String)
        Try
            If Not Me.InvokeRequired Then
                lblOPMLStatus.Text = Message
                If Message = "Ready" Then
                    Console.WriteLine("trying refresh " + Message)
                    Try
                        _caller._persistentFeedPanel.LoadFeeds(Threading.Thread.CurrentThread, False)
                    Catch ex As Exception
                        Console.WriteLine(ex.ToString)
                    End Try
                End If
            Else
                Dim d As New WriteToStatusBarDelegate(AddressOf WriteToStatusBar)
                Me.Invoke(d, New Object() {Sender, Message})
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a pool thread. It registers the nodes one by one in list order, then blocks on
    ''' Invoke until RegisterFeedsComplete has run on the UI thread.
    ''' </summary>
    Private Sub ManageRegisterSelectedFeeds(ByVal checkedNodes As List(Of TreeNode))

        _failedRegistrations = New List(Of String)
        For Each checkNode As TreeNode In checkedNodes
            RegisterSelectedFeeds(checkNode)
        Next

        Dim d As New RegisterFeedsCompleteDelegate(AddressOf RegisterFeedsComplete)
        Me.Invoke(d)

    End Sub

    ''' <summary>
    ''' Subscribes to the feed a checked node holds (folder nodes hold no URL and are passed
    ''' over). A feed that does not load or cannot be added is listed in _failedRegistrations.
    ''' Runs on the worker thread of ManageRegisterSelectedFeeds.
    ''' </summary>
    Private Sub RegisterSelectedFeeds(ByVal checkedNode As TreeNode)
        ' Folder nodes and blank URLs return before any status text or failure entry is written.
        If checkedNode.Tag Is Nothing OrElse CStr(checkedNode.Tag).Trim = "" Then Exit Sub

        Dim feedURL As String = CStr(checkedNode.Tag).Trim
        WriteToStatusBar(Threading.Thread.CurrentThread, "Adding " + feedURL + "...")

        ' The feed is fetched with the main form's proxy credentials; AddFeed runs only when that
        ' load succeeded.
        Dim f As New Feed(_caller, AddressOf _caller.DelegateUpdateTable, feedURL, False, _caller._proxyUserName, _caller._proxyPassword)
        Dim newFeedID As Integer = 0
        If f.FeedLoadSucceeded Then
            newFeedID = f.AddFeed(_caller._appSettings, _caller._dsHF, _caller._dsConfig.taFeeds, _caller._dsConfig.taFeedCats)
        End If

        ' An ID of 0 covers both a failed load and a failed add.
        If newFeedID = 0 Then
            _failedRegistrations.Add(checkedNode.Text)
        Else
            _newFeedsAdded = True
            ' The main list is refreshed on the caller's thread after each successful add, not
            ' just once at the end.
            _caller.Invoke(New MethodInvoker(AddressOf _caller.FillAllFeedsList))
            If _configureFeedOnAdd Then
                ' Invoke blocks the worker, so the next feed is not processed until this
                ' preferences dialog is closed.
                Me.Invoke(New ShowFeedConfigDialogDelegate(AddressOf ShowFeedConfigDialog), New Object() {newFeedID})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes the lock set in btnAddFeeds_Click. It must run on the UI thread, which
    ''' ManageRegisterSelectedFeeds ensures through Invoke.
    ''' </summary>
    Private Sub RegisterFeedsComplete()

        lblWorkingText.Visible = False
        lblWorkingGIF.Visible = False
        WriteToStatusBar(Threading.Thread.CurrentThread, "Ready")
        tvOPML.Enabled = True
        txtFilePath.Enabled = True

        'Enable buttons
        For Each c As Control In Me.Controls
            ' Exact type comparison: only buttons sitting directly inside a plain Panel are
            ' re-enabled, matching the set disabled at the start.
            If c.GetType Is GetType(Panel) Then
                For Each d As Control In DirectCast(c, Panel).Controls
                    If d.GetType Is GetType(Button) Then
                        DirectCast(d, Button).Enabled = True
                    End If
                Next
            End If
        Next

        If _newFeedsAdded Then

            ' Reloads the ungrouped-feeds table before refilling the list, so new feeds appear in
            ' it.
            _caller._dsConfig.taUngroupedFeeds.Fill(_caller._dsHF.ungroupedFeeds)
            _caller.FillAllFeedsList()
            WriteToStatusBar(Threading.Thread.CurrentThread, "Ready")
            ' Failures are reported only when at least one feed was added; if none were added,
            ' only the "No new feeds added" notice appears.
            If _failedRegistrations.Count > 0 Then
                Dim failures As New System.Text.StringBuilder
                For Each f As String In _failedRegistrations
                    failures.Append("   " + f + vbNewLine)
                Next
                MessageBox.Show("The following feeds could not be added because they were either unavailable or unreachable:" + vbNewLine + vbNewLine + failures.ToString, "Some feeds could not be added...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            MsgBox("No new feeds added.")
            WriteToStatusBar(Threading.Thread.CurrentThread, "Ready")
        End If

    End Sub

    '   MSDN: "An AddHandler statement involving a Control must come from the same thread that created the Control."
    Private Sub ShowFeedConfigDialog(ByVal newFeedID As Integer)

        ' Called through Me.Invoke so the dialog is created on the UI thread that owns this form.
        Dim config As New FeedPreferencesPanel(_caller, newFeedID, True)
        config.ShowDialog()

    End Sub

    Private Function GenerateFilePath() As String
        Dim filePath As FileInfo, fileExists As Boolean = True
        Dim path As String
        Do While fileExists
            ' Builds a name from the current date and time with '/', ':' and spaces removed, in
            ' the data folder beneath the startup path. The loop retries until the name is unused.
            path = Application.StartupPath + "\data\" + Replace(Replace(Replace(DateTime.Now.ToString, "/", ""), ":", ""), " ", "") + ".xml"
            filePath = New FileInfo(path)
            If Not filePath.Exists Then
                Return path
            End If
        Loop
    End Function

    ''' <summary>
    ''' Touches only root nodes and their direct children; deeper levels keep their state.
    ''' </summary>
    Private Sub SelectAllNodes(ByVal doSelect As Boolean)
        For Each masterNode As TreeNode In tvOPML.Nodes
            masterNode.Checked = doSelect
            If masterNode.Nodes.Count > 0 Then
                For Each childNode As TreeNode In masterNode.Nodes
                    childNode.Checked = doSelect
                Next
            End If
        Next
    End Sub


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim choosePath As New OpenFileDialog
        choosePath.Filter = "opml files (*.opml)|*.opml|All files (*.*)|*.*"
        choosePath.RestoreDirectory = True
        If choosePath.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = choosePath.FileName
        End If
        choosePath = Nothing
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' A blank path is ignored, so the Uri constructor in LoadOPMLDoc is never reached with
        ' empty text.
        If txtFilePath.Text.Trim <> "" Then LoadOPMLDoc()
    End Sub

    Private Sub tvOPML_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOPML.AfterCheck

        ' Checks changed in code report TreeViewAction.Unknown, so the cascades below do not
        ' re-enter this handler. A user check flows only to direct children, and unchecking a leaf
        ' clears its parent without touching siblings.
        If e.Action <> TreeViewAction.Unknown Then
            'If the child node was checked then check its grandchildren.

            If e.Node.Nodes.Count > 0 Then
                'Update child nodes
                For Each n As TreeNode In e.Node.Nodes
                    n.Checked = e.Node.Checked
                Next
            Else
                If e.Node.Checked = False Then
                    If e.Node.Parent IsNot Nothing Then
                        e.Node.Parent.Checked = False
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub cmExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmExpandAll.Click
        tvOPML.ExpandAll()
    End Sub

    Private Sub cmCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmCollapseAll.Click
        tvOPML.CollapseAll()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAddFeeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFeeds.Click
        Dim option1 As DialogResult = MessageBox.Show("Would you like to configure each feed as it is added?", "Configure new feeds?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case option1
            Case DialogResult.Yes
                _configureFeedOnAdd = True
            Case DialogResult.No
                _configureFeedOnAdd = False
            Case DialogResult.Cancel
                Exit Sub
        End Select

        lblWorkingText.Visible = True

        tvOPML.Enabled = False

        For Each c As Control In Me.Controls
            If c.GetType Is GetType(Panel) Then
                For Each d As Control In DirectCast(c, Panel).Controls
                    If d.GetType Is GetType(Button) Then
                        DirectCast(d, Button).Enabled = False
                    End If
                Next
            End If
        Next
        txtFilePath.Enabled = False

        lblWorkingText.Visible = True
        lblWorkingGIF.Visible = True

        ' Depth-first gather of every checked node, folders included. RegisterSelectedFeeds skips
        ' those without a URL.
        Dim checkedNodes As New List(Of TreeNode)
        For Each node As TreeNode In tvOPML.Nodes
            GetCheckedNodes(node, checkedNodes)
        Next

        Dim d1 As New ManageRegisterSelectedFeedsDelegate(AddressOf ManageRegisterSelectedFeeds)
        ' Asynchronous delegate call: the registration loop runs on a pool thread while the UI
        ' stays responsive but locked.
        d1.BeginInvoke(checkedNodes, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Visits a node before its children, so the list keeps tree order.
    ''' </summary>
    Private Sub GetCheckedNodes(ByVal NodeToInspect As TreeNode, ByRef checkedNodes As List(Of TreeNode))
        If NodeToInspect.Checked Then checkedNodes.Add(NodeToInspect)
        If NodeToInspect.Nodes.Count > 0 Then
            For Each n As TreeNode In NodeToInspect.Nodes
                GetCheckedNodes(n, checkedNodes)
            Next
        End If
    End Sub

    Private Sub OPMLViewer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The Add button is disabled only while a registration run is in progress, so the form
        ' cannot close until RegisterFeedsComplete re-enables it.
        e.Cancel = Not btnAddFeeds.Enabled
    End Sub


    Private Sub cmSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmSelectAll.Click
        SelectAllNodes(True)
    End Sub


    Private Sub cmSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmSelectNone.Click
        SelectAllNodes(False)
    End Sub

End Class
