Imports System.Linq
Imports System.Net
Imports System.Reflection
Imports System.Xml
Imports HappyFish
Imports HappyFishDataSource

''' <summary>
''' OPML import (File > Import, OPMLViewer) and export (File > Export) through the main window, with
''' the feeds served on 127.0.0.1. Boxes the program opens are answered by a timer.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class OpmlTests
    Implements IDisposable

    Private ReadOnly _listener As New HttpListener
    Private ReadOnly _url As String
    ''' <summary>
    ''' Holds the data file and the OPML files each test writes. Dispose removes it.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "hfopml-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _main As frmMain

    Public Sub New()
        ' Port 0 makes the system pick a free port. The probe is stopped before the HttpListener
        ' takes that port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        _url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        _listener.Prefixes.Add(_url)
        _listener.Start()
        ' Serve re-arms itself, so this one call keeps requests being accepted until Dispose
        ' closes the listener.
        _listener.BeginGetContext(AddressOf Serve, Nothing)

        Directory.CreateDirectory(_dir)
        ' My.MyProject and its Forms property are Friend in the program's assembly, so reflection
        ' reads the default frmMain instance, the one My.Forms.frmMain hands out.
        Dim forms As Object = GetType(frmMain).Assembly.GetType("HappyFish.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        _main = CType(forms.GetType().GetProperty("frmMain").GetValue(forms), frmMain)
        ' Reading Handle creates the window without showing it. Controls and BeginInvoke then work
        ' on a form that is never on screen.
        Dim handle As IntPtr = _main.Handle
        ' The form's data file is swapped for a fresh one before anything reads it. The dataset
        ' comes from this configuration and the settings from that dataset, so this order is
        ' required.
        _main._dsConfig = New HFDataSetConfiguration(Path.Combine(_dir, "hf.sdf"), False, True, False)
        _main._dsHF = _main._dsConfig.HFDataSet
        _main._appSettings = New ApplicationSettings(_main._dsHF, _main._dsConfig.taAppSettings)
        _main.FillAllFeedsList()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
        _listener.Close()
        Try
            Directory.Delete(_dir, True)
        Catch
        End Try
    End Sub

    ''' <summary>Serves feed "One" at /one.xml, "Two" at /two.xml?a=1&amp;b=2 and a list of One at /list.opml.</summary>
    Private Sub Serve(ar As IAsyncResult)
        Try
            Dim ctx As HttpListenerContext = _listener.EndGetContext(ar)
            ' Accepting the next request before answering this one lets requests overlap. Once
            ' Close runs in Dispose, EndGetContext throws and the empty Catch ends the loop.
            _listener.BeginGetContext(AddressOf Serve, Nothing)
            ' RawUrl keeps the query string exactly as sent, so "Two" is served only for
            ' "?a=1&b=2". Any other path, such as /gone.xml, gets 404 with an RSS body with an
            ' empty title.
            Dim name As String = If(ctx.Request.RawUrl = "/one.xml", "One", If(ctx.Request.RawUrl = "/two.xml?a=1&b=2", "Two", Nothing))
            If name Is Nothing AndAlso ctx.Request.RawUrl <> "/list.opml" Then ctx.Response.StatusCode = 404
            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(If(ctx.Request.RawUrl = "/list.opml", "<opml version=""1.1""><head/><body><outline text=""One"" xmlUrl=""" & _url & "one.xml""/></body></opml>",
                "<?xml version=""1.0""?><rss version=""2.0""><channel><title>" & name & "</title><link>http://127.0.0.1/</link><description>d</description></channel></rss>"))
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        Catch
        End Try
    End Sub

    Private Shared Function Friendly(Of T)(owner As Object, name As String) As T
        ' WithEvents controls in VB are properties that wrap their fields, so they are looked up
        ' with GetProperty. _failedRegistrations is a plain field and is read with GetField.
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>A click on the button: it raises Click to the handlers joined to it (PerformClick does nothing while the viewer is not on screen).</summary>
    Private Shared Sub Click(owner As Object, button As String)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Friendly(Of Button)(owner, button), New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers: message boxes get "No" (or are closed), the save dialog
    ''' gets fileName and Save.
    ''' </summary>
    Private Shared Sub Answering(fileName As String, action As Action)
        ' The Windows Forms timer ticks on the UI thread, but only while messages are pumped:
        ' inside a modal dialog's loop or a DoEvents call. Forms in answered are never handled
        ' twice.
        Dim t As New Timer With {.Interval = 100}, answered As New List(Of Form)
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot, because answered forms close and
                               ' OpenForms changes while the loop runs.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Except(answered).ToArray()
                                   Dim all As New List(Of Control)
                                   Dim walk As Action(Of Control) = Sub(c)
                                                                        all.Add(c)
                                                                        For Each k As Control In c.Controls : walk(k) : Next
                                                                    End Sub
                                   walk(f)
                                   ' Mnemonic ampersands are removed before matching, so "&No"
                                   ' matches "No".
                                   Dim button As Func(Of String, Button) = Function(s) all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = s)
                                   If f.GetType().FullName.Contains("MessageBox") Then
                                       answered.Add(f)
                                       Dim no As Button = button("No")
                                       ' BeginInvoke queues the click so it runs after the Tick
                                       ' handler returns, not nested inside it. A box without a No
                                       ' button is closed.
                                       f.BeginInvoke(New MethodInvoker(Sub() If no IsNot Nothing Then no.PerformClick() Else f.Close()))
                                   ElseIf button("Save") IsNot Nothing Then
                                       answered.Add(f)
                                       ' First throws if no ComboBox shows "HappyFish Feeds". That
                                       ' exception is raised in the Tick handler, not in the test.
                                       all.OfType(Of ComboBox)().First(Function(c) c.Text = "HappyFish Feeds").Text = fileName
                                       ' The Save button is looked up once, when the delegate is
                                       ' built, and its click is queued like the one above.
                                       f.BeginInvoke(New MethodInvoker(AddressOf button("Save").PerformClick))
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            ' Finally stops the timer even when an assertion inside action fails, so it cannot
            ' answer forms in a later test.
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Import_SubscribesTheCheckedFeeds()
        ' A feed already subscribed, whose row each add refills.
        Dim subscribed As dsHappyFish.feedsRow = _main._dsHF.feeds.NewfeedsRow()
        subscribed.feedURL = _url & "old.xml" : subscribed.title = "Old"
        _main._dsHF.feeds.AddfeedsRow(subscribed)
        _main.UpdateAndFillFeeds()
        _main.FillAllFeedsList()
        Dim file As String = Path.Combine(_dir, "list.opml")
        ' The OPML escapes the ampersand as &amp;, so the parsed URL is two.xml?a=1&b=2, the exact
        ' RawUrl Serve expects. Gone points at a path that gets 404.
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><opml version=""1.1""><head><title>Mine</title></head><body><outline text=""Folder"">" &
                             "<outline text=""One"" xmlUrl=""" & _url & "one.xml""/><outline text=""Two"" xmlUrl=""" & _url & "two.xml?a=1&amp;b=2""/>" &
                             "<outline text=""Gone"" xmlUrl=""" & _url & "gone.xml""/></outline></body></opml>")

        Friendly(Of ToolStripMenuItem)(_main, "mnuFile_Import").PerformClick()
        ' Single also checks that the menu opened exactly one viewer.
        Dim viewer As OPMLViewer = _main._dockPanel.Contents.OfType(Of OPMLViewer)().Single()
        Dim viewerHandle As IntPtr = viewer.Handle
        Friendly(Of TextBox)(viewer, "txtFilePath").Text = file
        Dim tree As TreeView = Friendly(Of TreeView)(viewer, "tvOPML")

        Answering(Nothing, Sub()
                               Click(viewer, "btnView")
                               ' The three feeds are children of the one "Folder" node.
                               Assert.Equal(3, tree.Nodes(0).Nodes.Count)
                               Friendly(Of ToolStripMenuItem)(viewer, "cmSelectAll").PerformClick()
                               Click(viewer, "btnAddFeeds")
                               ' Adding goes on while messages are pumped. The tree is re-enabled
                               ' when it ends, and the wait gives up after 30 seconds, leaving the
                               ' result to the assertions below.
                               Dim until As Date = Now.AddSeconds(30)
                               Do While Not tree.Enabled AndAlso Now < until
                                   Application.DoEvents()
                                   Threading.Thread.Sleep(20)
                               Loop
                           End Sub)

        Dim feeds = _main._dsHF.feeds.Rows.Cast(Of dsHappyFish.feedsRow)()
        ' Sorting makes the check independent of row order. Gone is absent, since its URL returns
        ' 404.
        Assert.Equal({"Old|" & _url & "old.xml", "One|" & _url & "one.xml", "Two|" & _url & "two.xml?a=1&b=2"}, feeds.Select(Function(r) r.title & "|" & r.feedURL).OrderBy(Function(s) s).ToArray())
        Dim feedTree As TreeView = Friendly(Of TreeView)(_main._persistentFeedPanel, "tvFeeds")
        ' Each node's key is "f" followed by the feed id, and Find with True searches every level.
        Assert.Equal(3, feeds.Count(Function(r) feedTree.Nodes.Find("f" & r.feedid, True).Length = 1))
        ' The tree is laid out again: each node has a row of its own.
        Assert.Equal(3, feedTree.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Bounds.Y).Distinct().Count())
        Dim failed = CType(GetType(OPMLViewer).GetField("_failedRegistrations", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(viewer), List(Of String))
        ' A failed entry is written as "title (url)".
        Assert.Equal({"Gone (" & _url & "gone.xml)"}, failed.ToArray())
    End Sub

    <Fact>
    Public Sub OneClick_OpmlUrl_OpensInTheViewer()
        Dim file As String = Path.Combine(_dir, "oneclick.txt")
        ' The file holds one line with the OPML URL, which OneClickSubscribe opens in the viewer,
        ' not as a feed.
        IO.File.WriteAllText(file, _url & "list.opml" & vbNewLine)

        Answering(Nothing, Sub() _main.OneClickSubscribe(file))

        Dim viewer As OPMLViewer = _main._dockPanel.Contents.OfType(Of OPMLViewer)().Single()
        Assert.Equal("One (" & _url & "one.xml)", Friendly(Of TreeView)(viewer, "tvOPML").Nodes.Cast(Of TreeNode)().Single().Text)
    End Sub

    <Fact>
    Public Sub Export_WritesEveryFeed()
        For Each u As String In {_url & "one.xml", _url & "two.xml?a=1&b=2"}
            Dim f As New Feed(_main, AddressOf _main.DelegateUpdateTable, u, False, "", "")
            ' AddFeed fetches the feed from the listener; a zero result fails the test.
            Assert.NotEqual(0, f.AddFeed(_main._appSettings, _main._dsHF, _main._dsConfig.taFeeds, _main._dsConfig.taFeedCats))
        Next
        _main.FillAllFeedsList()
        Dim file As String = Path.Combine(_dir, "out.opml")

        ' Here the timer also answers the save dialog, typing the path that is loaded below.
        Answering(file, Sub() Friendly(Of ToolStripMenuItem)(_main, "mnuFile_Export").PerformClick())

        Dim doc As New XmlDocument
        doc.Load(file)
        Assert.Equal({"One|" & _url & "one.xml", "Two|" & _url & "two.xml?a=1&b=2"},
                     doc.SelectNodes("//body/outline/outline").Cast(Of XmlElement)().Select(Function(o) o.GetAttribute("text") & "|" & o.GetAttribute("url")).ToArray())
    End Sub

End Class
