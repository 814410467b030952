Imports System.Reflection
Imports System.Threading
Imports HappyFish
Imports HappyFishDataSource

''' <summary>
''' The feed check result window and the feed preferences panel, on a main window over a fresh data
''' file.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class DialogTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in the folder name gives each test instance its own data file, and Dispose deletes
    ''' the whole folder again.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "hfdlg-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The main window is never shown. The constructor builds the data fields that the dialogs read
    ''' from it.
    ''' </summary>
    Private ReadOnly _main As New frmMain

    Public Sub New()
        Directory.CreateDirectory(_dir)
        ' Reading Handle creates the form's native window without showing it, so dialogs owned by
        ' this form have a live owner.
        Dim h As IntPtr = _main.Handle
        ' The configuration, data set and settings are set in this order because each is built
        ' from the one before it.
        _main._dsConfig = New HFDataSetConfiguration(Path.Combine(_dir, "hf.sdf"), False, True, False)
        _main._dsHF = _main._dsConfig.HFDataSet
        _main._appSettings = New ApplicationSettings(_main._dsHF, _main._dsConfig.taAppSettings)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The window is disposed before its folder is deleted. The empty Catch keeps a failed
        ' delete from failing the test.
        _main.Dispose()
        Try
            Directory.Delete(_dir, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reads a non-public instance property by name through reflection; this is how the designer's
    ''' controls are reached. An unknown name makes GetProperty return Nothing, and the call then
    ''' throws.
    ''' </summary>
    Private Shared Function Friendly(Of T)(owner As Object, name As String) As T
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>
    ''' Pumps messages every 10 ms so the form's timers and posted calls run, for at most 20
    ''' seconds. The final check is asserted, so a timeout fails the test instead of hanging it.
    ''' </summary>
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        Dim stopAt As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > stopAt
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    ''' <summary>
    ''' Writes a minimal RSS 2.0 file with the given channel title, inserted unescaped, and returns
    ''' it as a file URI. A feed can then be subscribed without a server.
    ''' </summary>
    Private Function FeedFile(name As String, title As String) As String
        Dim file As String = Path.Combine(_dir, name)
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><rss version=""2.0""><channel><title>" & title & "</title><link>http://127.0.0.1/</link><description>d</description></channel></rss>")
        Return New Uri(file).AbsoluteUri
    End Function

    <Fact>
    Public Sub ResultWindow_SlidesInAndOut_AndClosesAtOnceWhenDragged()
        Dim wa As Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim dlg As New FeedCheckResultDialog(_main, New List(Of Integer))
        dlg.Show()
        ' Placed 352 px in from the right edge and just below the working area, so the dialog has
        ' to slide up until its bottom meets the working area's bottom.
        dlg.SetDesktopLocation(wa.Width - 352, wa.Height)
        WaitFor(Function() dlg.Top = wa.Bottom - dlg.Height)
        Friendly(Of Button)(dlg, "btnClose").PerformClick()
        Dim slid As Boolean = False
        ' slid records whether the window was seen lower than its resting top before it was
        ' disposed, which means it slid down rather than vanishing at once.
        WaitFor(Function()
                    slid = slid OrElse (Not dlg.IsDisposed AndAlso dlg.Top > wa.Bottom - dlg.Height)
                    Return dlg.IsDisposed
                End Function)
        Assert.True(slid)

        dlg = New FeedCheckResultDialog(_main, New List(Of Integer))
        dlg.Show()
        dlg.SetDesktopLocation(wa.Width - 352, wa.Height)
        WaitFor(Function() dlg.Top = wa.Bottom - dlg.Height)
        ' Moving the window 100 px up takes it off its resting place, as a drag would. Only two
        ' short pumps follow, so the close must dispose it at once.
        dlg.Top -= 100
        Friendly(Of Button)(dlg, "btnClose").PerformClick()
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
        ' A user title replaces the title taken from the feed file, so the restore has something
        ' to undo.
        _main._allFeeds(0).Title = "My soups"

        Using prefs As New FeedPreferencesPanel(_main, id, True)
            prefs.Show()
            Friendly(Of Button)(prefs, "btnRestoreTitle").PerformClick()
        End Using

        Assert.Equal("Chowder", _main._allFeeds(0).Title)
        ' A new configuration over the same file reads what was stored, showing that the restored
        ' title reached the data file and not only the in-memory feed.
        Assert.Equal("Chowder", New HFDataSetConfiguration(Path.Combine(_dir, "hf.sdf"), False, False, False).HFDataSet.feeds(0).title)
    End Sub

End Class
