Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports HappyFish
Imports HappyFishDataSource

''' <summary>
''' The OPML viewer's import and the feed check result window, on a main window over a fresh data
''' file. Message boxes are answered by a timer, as a user would.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class DialogTests
    Implements IDisposable

    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "hfdlg-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _main As New frmMain

    Public Sub New()
        Directory.CreateDirectory(_dir)
        Dim h As IntPtr = _main.Handle
        _main._dsConfig = New HFDataSetConfiguration(Path.Combine(_dir, "hf.sdf"), False, True, False)
        _main._dsHF = _main._dsConfig.HFDataSet
        _main._appSettings = New ApplicationSettings(_main._dsHF, _main._dsConfig.taAppSettings)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
        Try
            Directory.Delete(_dir, True)
        Catch
        End Try
    End Sub

    Private Shared Sub Raise(owner As Object, handler As String)
        owner.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(owner, New Object() {owner, EventArgs.Empty})
    End Sub

    Private Shared Sub WaitFor(done As Func(Of Boolean))
        Dim stopAt As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > stopAt
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    Private Function FeedFile(name As String, title As String) As String
        Dim file As String = Path.Combine(_dir, name)
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><rss version=""2.0""><channel><title>" & title & "</title><link>http://127.0.0.1/</link><description>d</description></channel></rss>")
        Return New Uri(file).AbsoluteUri
    End Function

    <Fact>
    Public Sub OpmlImport_SubscribesTheCheckedFeeds_AndListsTheOnesThatFail()
        Dim opml As String = Path.Combine(_dir, "mine.opml")
        File.WriteAllText(opml, "<opml version=""1.1""><head><title>Mine</title></head><body><outline text=""Food"">" &
            "<outline text=""Soups"" xmlUrl=""" & FeedFile("a.xml", "Soups") & """/><outline text=""Stews"" xmlUrl=""" & FeedFile("b.xml", "Stews") & """/></outline>" &
            "<outline text=""Gone"" xmlUrl=""" & New Uri(Path.Combine(_dir, "none.xml")).AbsoluteUri & """/></body></opml>")
        Dim viewer As New OPMLViewer(_main)
        Dim h As IntPtr = viewer.Handle
        viewer.LoadOPMLDocFromOneClick(opml)
        Raise(viewer, "cmSelectAll_Click")

        ' "Configure each feed as it is added?" is answered No; the closing report is kept.
        Dim messages As New List(Of String)
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().FullName.Contains("MessageBox")).ToArray()
                                   messages.Add(f.Text)
                                   Dim no As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No")
                                   If no IsNot Nothing Then no.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Raise(viewer, "btnAddFeeds_Click")
            WaitFor(Function() messages.Contains("Some feeds could not be added..."))
        Finally
            t.Dispose()
        End Try

        Assert.Equal({"Soups", "Stews"}, _main._dsHF.feeds.Rows.Cast(Of dsHappyFish.feedsRow)().Select(Function(r) r.title).OrderBy(Function(s) s).ToArray())
        Dim failed = CType(GetType(OPMLViewer).GetField("_failedRegistrations", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(viewer), List(Of String))
        Assert.StartsWith("Gone (file:", failed.Single())
        viewer.Dispose()
    End Sub

    <Fact>
    Public Sub ResultWindow_SlidesInAndOut_AndClosesAtOnceWhenDragged()
        Dim wa As Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim dlg As New FeedCheckResultDialog(_main, New List(Of Integer))
        dlg.Show()
        dlg.SetDesktopLocation(wa.Width - 352, wa.Height)
        WaitFor(Function() dlg.Top = wa.Bottom - dlg.Height)
        Raise(dlg, "btnClose_Click")
        Dim slid As Boolean = False
        WaitFor(Function()
                    slid = slid OrElse (Not dlg.IsDisposed AndAlso dlg.Top > wa.Bottom - dlg.Height)
                    Return dlg.IsDisposed
                End Function)
        Assert.True(slid)

        dlg = New FeedCheckResultDialog(_main, New List(Of Integer))
        dlg.Show()
        dlg.SetDesktopLocation(wa.Width - 352, wa.Height)
        WaitFor(Function() dlg.Top = wa.Bottom - dlg.Height)
        dlg.Top -= 100
        Raise(dlg, "btnClose_Click")
        Application.DoEvents()
        Thread.Sleep(50)
        Application.DoEvents()
        Assert.True(dlg.IsDisposed)
    End Sub

    <Fact>
    Public Sub RestoreTitle_PutsTheFeedsOwnTitleBack()
        Dim f As New Feed(_main, AddressOf _main.DelegateUpdateTable, FeedFile("c.xml", "Chowder"), False, "", "")
        Dim id As Integer = f.AddFeed(_main._appSettings, _main._dsHF, _main._dsConfig.taFeeds, _main._dsConfig.taFeedCats)
        _main.FillAllFeedsList()
        _main._allFeeds(0).Title = "My soups"

        Using prefs As New FeedPreferencesPanel(_main, id, True)
            Raise(prefs, "btnRestoreTitle_Click")
        End Using

        Assert.Equal("Chowder", _main._allFeeds(0).Title)
        Assert.Equal("Chowder", New HFDataSetConfiguration(Path.Combine(_dir, "hf.sdf"), False, False, False).HFDataSet.feeds(0).title)
    End Sub

End Class
