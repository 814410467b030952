Imports System.Linq
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports HappyFish
Imports HappyFishDataSource
Imports HFInterfaces

''' <summary>
''' Enclosure downloads through DownloadMonitorPanel (an MP3 served on 127.0.0.1, its ID3 tags read
''' back with TagLibSharp) and the drive poll of the main window.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class DownloadTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance works in its own GUID-named temp folder, which Dispose deletes.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "hfdl-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' A local HTTP server for the feed and its enclosures. It is started in the constructor and
    ''' closed in Dispose.
    ''' </summary>
    Private ReadOnly _listener As New HttpListener
    Private ReadOnly _url As String
    ''' <summary>
    ''' The bytes served for every enclosure: 20 frames of 417 bytes make 8340, the length the feed
    ''' announces for most items.
    ''' </summary>
    Private ReadOnly _mp3 As Byte() = Mp3()
    Private ReadOnly _main As New frmMain
    ''' <summary>
    ''' When set, Serve sleeps 300 ms after each 1024-byte block, so a download lasts long enough to
    ''' be cancelled while it runs.
    ''' </summary>
    Private _slowServe As Boolean = False
    ''' <summary>
    ''' Makes once405.mp3 refuse only its first request; Serve sets it on the first refusal.
    ''' </summary>
    Private _refusedOnce As Boolean = False

    Public Sub New()
        Directory.CreateDirectory(_dir)
        ' Port 0 lets the system pick a free loopback port. The probe only learns the number and
        ' is stopped before HttpListener takes that port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        _url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        _listener.Prefixes.Add(_url)
        _listener.Start()
        ' Only one request is awaited at a time; Serve re-arms the listener as soon as it has
        ' taken a request.
        _listener.BeginGetContext(AddressOf Serve, Nothing)

        ' Reading the handles creates the main window and the download monitor panel as native
        ' windows, although neither is shown.
        Dim h As IntPtr = _main.Handle
        h = _main._persistentDownloadMonitorPanel.Handle
        _main._dsConfig = New HFDataSetConfiguration(Path.Combine(_dir, "hf.sdf"), False, True, False)
        _main._dsHF = _main._dsConfig.HFDataSet
        _main._appSettings = New ApplicationSettings(_main._dsHF, _main._dsConfig.taAppSettings)
        ' Downloads go to the folder "<dir>/dl".
        _main._appSettings.DefaultSavePath = _dir & "/dl"
        _main._appSettings.MakeSubDirs = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener ends the pending BeginGetContext; the EndGetContext error this
        ' raises in Serve is swallowed there.
        _main.Dispose()
        _listener.Close()
        Try
            Directory.Delete(_dir, True)
        Catch
        End Try
    End Sub

    ''' <summary>Twenty MPEG-1 Layer III frames (128 kbit/s, 44.1 kHz) of silence, no tag.</summary>
    Private Shared Function Mp3() As Byte()
        ' frame(416) gives 417 bytes: the first three are set, and the rest stay zero.
        Dim frame(416) As Byte
        frame(0) = &HFF : frame(1) = &HFB : frame(2) = &H90
        Dim all As New List(Of Byte)
        ' Twenty copies give 20 × 417 = 8340 bytes.
        For i As Integer = 1 To 20
            all.AddRange(frame)
        Next
        Return all.ToArray()
    End Function

    ''' <summary>feed.xml, ep1.mp3 (honouring "Range: bytes=N-"), anything else 404.</summary>
    Private Sub Serve(ar As IAsyncResult)
        ' The whole handler runs inside a Try with an empty Catch, because an exception escaping
        ' this thread-pool callback would end the test process.
        Try
            Dim ctx As HttpListenerContext = _listener.EndGetContext(ar)
            ' Re-armed before the response is written, so a second request, such as a resumed
            ' range request, is accepted meanwhile.
            _listener.BeginGetContext(AddressOf Serve, Nothing)
            Dim body As Byte() = Nothing
            Select Case ctx.Request.Url.AbsolutePath
                Case "/feed.xml"
                    ' There are seven items, each with an enclosure that exercises one server
                    ' behaviour below. gone.mp3 has no case and gets a 404, and chunked.mp3 is
                    ' announced with length 0.
                    body = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0""?><rss version=""2.0""><channel><title>Fish Talk</title><link>http://127.0.0.1/</link><description>d</description><managingEditor>ed@example.org</managingEditor>" &
                        "<item><title>Episode 1</title><guid>e1</guid><enclosure url=""" & _url & "ep1.mp3"" length=""8340"" type=""audio/mpeg""/></item>" &
                        "<item><title>Episode 2</title><guid>e2</guid><enclosure url=""" & _url & "gone.mp3"" length=""10"" type=""audio/mpeg""/></item>" &
                        "<item><title>Episode 3</title><guid>e3</guid><enclosure url=""" & _url & "chunked.mp3"" length=""0"" type=""audio/mpeg""/></item>" &
                        "<item><title>Episode 4</title><guid>e4</guid><enclosure url=""" & _url & "cut.mp3"" length=""8340"" type=""audio/mpeg""/></item>" &
                        "<item><title>Episode 5</title><guid>e5</guid><enclosure url=""" & _url & "norange.mp3"" length=""8340"" type=""audio/mpeg""/></item>" &
                        "<item><title>Episode 6</title><guid>e6</guid><enclosure url=""" & _url & "once405.mp3"" length=""8340"" type=""audio/mpeg""/></item>" &
                        "<item><title>Episode 7</title><guid>e7</guid><enclosure url=""" & _url & "always405.mp3"" length=""8340"" type=""audio/mpeg""/></item></channel></rss>")
                Case "/norange.mp3"
                    ' Ignores any Range header and sends the whole file.
                    body = _mp3
                Case "/once405.mp3", "/always405.mp3"
                    ' 405 for the first request of once405, and for every request of always405.
                    body = _mp3
                    If ctx.Request.Url.AbsolutePath = "/always405.mp3" OrElse Not _refusedOnce Then
                        _refusedOnce = True
                        ctx.Response.StatusCode = 405
                        body = Text.Encoding.UTF8.GetBytes("not allowed")
                    End If
                Case "/cut.mp3"
                    ' Announces the whole file, sends half, then drops the connection.
                    ctx.Response.ContentLength64 = _mp3.Length
                    ctx.Response.OutputStream.Write(_mp3, 0, _mp3.Length \ 2)
                    ' Abort resets the connection instead of finishing the response, so the client
                    ' gets 4170 of the 8340 announced bytes.
                    ctx.Response.Abort()
                    Return
                Case "/chunked.mp3"
                    body = _mp3
                    ' With SendChunked set, ContentLength64 is left unset below, so the client
                    ' learns no length, matching the length 0 in the feed.
                    ctx.Response.SendChunked = True
                Case "/ep1.mp3"
                    body = _mp3
                    Dim range As String = ctx.Request.Headers("Range")
                    If range IsNot Nothing Then
                        ' Only the form "bytes=N-" is parsed. For example, "bytes=3000-" gives
                        ' from = 3000, a 206 with the last 5340 bytes and Content-Range "bytes
                        ' 3000-8339/8340".
                        Dim from As Integer = CInt(range.Replace("bytes=", "").TrimEnd("-"c))
                        body = _mp3.Skip(from).ToArray()
                        ctx.Response.StatusCode = 206
                        ctx.Response.AddHeader("Content-Range", "bytes " & from & "-" & (_mp3.Length - 1) & "/" & _mp3.Length)
                    End If
            End Select
            ' Every path without a case, gone.mp3 among them, gets a 404 with a short text body.
            If body Is Nothing Then
                ctx.Response.StatusCode = 404
                body = Text.Encoding.UTF8.GetBytes("no such file")
            End If
            If Not ctx.Response.SendChunked Then ctx.Response.ContentLength64 = body.Length
            ' Written in 1024-byte blocks so _slowServe can pause between them. 8340 bytes make
            ' nine blocks, the last one 148 bytes.
            For i As Integer = 0 To body.Length - 1 Step 1024
                ctx.Response.OutputStream.Write(body, i, Math.Min(1024, body.Length - i))
                If _slowServe Then Thread.Sleep(300)
            Next
            ctx.Response.Close()
        Catch
        End Try
    End Sub

    ''' <summary>Subscribes to the served feed as the program does and returns it.</summary>
    Private Function Subscribe() As ILocalFeed
        ' Loads the served feed, stores it and checks it once so that its items reach the data
        ' set. FillAllFeedsList then builds _allFeeds, whose first entry is this only feed.
        Dim f As New Feed(_main, AddressOf _main.DelegateUpdateTable, _url & "feed.xml", False, "", "")
        Assert.True(f.FeedLoadSucceeded)
        Dim id As Integer = f.AddFeed(_main._appSettings, _main._dsHF, _main._dsConfig.taFeeds, _main._dsConfig.taFeedCats)
        f.CheckFeed(id, _main._dsHF.items, True, True, _main._dsHF, _main._dsConfig.taFeeds, _main._dsConfig.taFeedCats, _main._dsConfig.taItems, _main._dsConfig.taItemCats, _main._dsConfig.taItemSyncs)
        _main.FillAllFeedsList()
        Return _main._allFeeds(0)
    End Function

    Private Shared Function ItemTitled(lf As ILocalFeed, title As String) As ILocalFeedItem
        ' First throws when no item has the title, which fails the test at once.
        Return lf.Items.First(Function(i) i.Title = title)
    End Function

    ''' <summary>Queues the item's download and pumps messages until its state is one of the wanted.</summary>
    Private Sub Download(lf As ILocalFeed, lfi As ILocalFeedItem, ParamArray until As ILocalFeedItem.EnclosureStates())
        ' The feed and item ids pick the one enclosure to queue; the first argument is passed as
        ' Nothing.
        _main._persistentDownloadMonitorPanel.DownloadEnclosures(Nothing, lf.FeedID, lfi.ItemID)
        ' until holds every state that ends the wait, so a test can wait for Complete or Partial
        ' and then assert which one came.
        WaitFor(Function() until.Contains(lfi.EnclosureState))
        ' The worker tags the file after setting the state.
        Dim workers = CType(GetType(DownloadMonitorPanel).GetField("_threadList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_main._persistentDownloadMonitorPanel), List(Of Thread))
        ' _threadList is read by reflection. Waiting until none of its threads is alive keeps the
        ' file from being read before the worker is finished with it.
        WaitFor(Function() workers.All(Function(t) Not t.IsAlive))
    End Sub

    ''' <summary>
    ''' Pumps messages every 10 ms for at most 20 seconds, then asserts the condition, so a timeout
    ''' fails the test.
    ''' </summary>
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        Dim stopAt As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > stopAt
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    Private Function Rows() As GlacialComponents.Controls.GLItemCollection
        ' The panel's GlacialList is reached through its non-public property; its items are the
        ' rows of the download list.
        Dim list As Object = GetType(DownloadMonitorPanel).GetProperty("glvDownloads", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_main._persistentDownloadMonitorPanel)
        Return CType(list, GlacialComponents.Controls.GlacialList).Items
    End Function

    ''' <summary>
    ''' Returns the fourth column, the status text, of the row whose second column holds the title.
    ''' With several matches the last one wins, and Nothing means there is no row.
    ''' </summary>
    Private Function Row(title As String) As String
        Dim status As String = Nothing
        For Each glvi As GlacialComponents.Controls.GLItem In Rows()
            If glvi.SubItems(1).Text = title Then status = glvi.SubItems(3).Text
        Next
        Return status
    End Function

    ''' <summary>The served bytes, between the ID3v2 tag in front and the 128-byte ID3v1 tag behind.</summary>
    Private Sub AssertAudioIntact(file As String)
        Dim onDisk As Byte() = IO.File.ReadAllBytes(file)
        ' Counting from the end, the served audio must sit just before the 128-byte ID3v1 block.
        ' Anything in front, such as an ID3v2 tag, is skipped this way.
        Assert.Equal(_mp3, onDisk.Skip(onDisk.Length - 128 - _mp3.Length).Take(_mp3.Length).ToArray())
        Assert.Equal("TAG", Text.Encoding.ASCII.GetString(onDisk, onDisk.Length - 128, 3))
        Using t As TagLib.File = TagLib.File.Create(file)
            ' TagLib's invariant positions bound the audio between the tags, so their difference
            ' must be exactly the 8340 served bytes.
            Assert.Equal(CLng(_mp3.Length), t.InvariantEndPosition - t.InvariantStartPosition)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadedMp3_LandsInTheFeedFolderCompleteAndTagged()
        Dim lf As ILocalFeed = Subscribe()
        Dim lfi As ILocalFeedItem = ItemTitled(lf, "Episode 1")
        Download(lf, lfi, ILocalFeedItem.EnclosureStates.Complete)

        ' Both paths go through FileInfo.FullName so the backslash-joined path and the stored one
        ' are compared in one normalised form.
        Assert.Equal(New FileInfo(lf.LocalDirectory & "\ep1.mp3").FullName, lfi.EnclosureLocalPath)
        AssertAudioIntact(lfi.EnclosureLocalPath)
        Assert.Equal("Complete", Row("Episode 1"))
        Using t As TagLib.File = TagLib.File.Create(lfi.EnclosureLocalPath)
            ' The title comes from the item and the album from the feed title.
            Assert.Equal("Episode 1", t.Tag.Title)
            Assert.Equal("Fish Talk", t.Tag.Album)
            ' No item author: the feed's managing editor.
            Assert.Equal("ed@example.org", t.Tag.FirstPerformer)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadOfUnknownLength_Completes()
        Dim lf As ILocalFeed = Subscribe()
        Dim lfi As ILocalFeedItem = ItemTitled(lf, "Episode 3")
        ' Partial also ends the wait, so a download judged unfinished stops it at once and the
        ' next assert reports which state came.
        Download(lf, lfi, ILocalFeedItem.EnclosureStates.Complete, ILocalFeedItem.EnclosureStates.Partial)
        Assert.Equal(ILocalFeedItem.EnclosureStates.Complete, lfi.EnclosureState)
        Assert.Equal("Complete", Row("Episode 3"))
        AssertAudioIntact(lfi.EnclosureLocalPath)
    End Sub

    <Fact>
    Public Sub InterruptedDownload_ResumesToTheFullFile()
        Dim lf As ILocalFeed = Subscribe()
        Dim lfi As ILocalFeedItem = ItemTitled(lf, "Episode 1")
        Directory.CreateDirectory(lf.LocalDirectory)
        ' A 3000-byte file in the feed folder stands for an earlier, interrupted download.
        ' Resuming asks for bytes=3000-, and ep1.mp3 answers with the remaining 5340 bytes.
        File.WriteAllBytes(lf.LocalDirectory & "\ep1.mp3", _mp3.Take(3000).ToArray())

        Download(lf, lfi, ILocalFeedItem.EnclosureStates.Complete)

        AssertAudioIntact(lfi.EnclosureLocalPath)
        ' A server that ignores the range sends the whole file, which replaces the partial one.
        lfi = ItemTitled(lf, "Episode 5")
        ' Appending the full 8340 bytes to these 3000 would give 11340 bytes of audio, which
        ' AssertAudioIntact rejects.
        File.WriteAllBytes(lf.LocalDirectory & "\norange.mp3", _mp3.Take(3000).ToArray())
        Download(lf, lfi, ILocalFeedItem.EnclosureStates.Complete)
        AssertAudioIntact(lfi.EnclosureLocalPath)
    End Sub

    <Fact>
    Public Sub DroppedConnection_LeavesThePartialDownloadToResume()
        Dim lf As ILocalFeed = Subscribe()
        Dim lfi As ILocalFeedItem = ItemTitled(lf, "Episode 4")
        ' cut.mp3 stops after 4170 of the 8340 announced bytes, so the download is expected to end
        ' as Partial. The comment text is compared with its trailing space.
        Download(lf, lfi, ILocalFeedItem.EnclosureStates.Complete, ILocalFeedItem.EnclosureStates.Partial)
        Assert.Equal(ILocalFeedItem.EnclosureStates.Partial, lfi.EnclosureState)
        Assert.Equal("Download interrupted. ", lfi.HFComment)
    End Sub

    <Fact>
    Public Sub MissingEnclosure_IsMarkedMissing()
        Dim lf As ILocalFeed = Subscribe()
        Dim lfi As ILocalFeedItem = ItemTitled(lf, "Episode 2")
        ' gone.mp3 gets the 404 of Serve's default branch.
        Download(lf, lfi, ILocalFeedItem.EnclosureStates.Missing)
        Assert.Equal("Download Error: File not found.", lfi.HFComment)
    End Sub

    <Fact>
    Public Sub RefusedMethod_IsTriedOnceMore_ThenMarkedMissing()
        Dim lf As ILocalFeed = Subscribe()
        Dim once As ILocalFeedItem = ItemTitled(lf, "Episode 6")
        ' once405 refuses the first request and serves the second, so Complete here shows that the
        ' refused request was repeated.
        Download(lf, once, ILocalFeedItem.EnclosureStates.Complete)
        Assert.Equal("Complete", Row("Episode 6"))
        AssertAudioIntact(once.EnclosureLocalPath)

        ' always405 refuses every request, so the item ends as Missing.
        Download(lf, ItemTitled(lf, "Episode 7"), ILocalFeedItem.EnclosureStates.Missing)
        ' Polled rather than read once, so the check allows the list row to change after the item
        ' state.
        WaitFor(Function() Row("Episode 7") = "Download Error")
    End Sub

    <Fact>
    Public Sub SystemProxySettingWithNoProxyValue_DownloadsDirectly()
        ' Test classes in one xUnit collection do not run in parallel, so this shared setting can
        ' be changed here. It is restored in Finally even when the download fails.
        Dim settings As Object = StartTests.Setting(GetType(frmMain).Assembly)
        Dim was As Object = settings("proxyOption")
        settings("proxyOption") = CInt(frmMain.ProxyOptions.UseIEProxySettings)
        Try
            Dim lf As ILocalFeed = Subscribe()
            Download(lf, ItemTitled(lf, "Episode 1"), ILocalFeedItem.EnclosureStates.Complete)
        Finally
            settings("proxyOption") = was
        End Try
    End Sub

    <Fact>
    Public Sub CanceledDownload_StaysCanceled()
        Dim lf As ILocalFeed = Subscribe()
        ' A completed row still in the list is not canceled with the rest.
        Dim done As ILocalFeedItem = ItemTitled(lf, "Episode 5")
        ' Episode 5 is finished first so that a completed row sits in the list when Cancel All is
        ' pressed.
        Download(lf, done, ILocalFeedItem.EnclosureStates.Complete)
        Assert.Equal("Complete", Row("Episode 5"))
        ' With slow serving, the nine blocks take about 2.7 s, long enough to cancel in between.
        _slowServe = True
        Dim lfi As ILocalFeedItem = ItemTitled(lf, "Episode 1")
        ' Queued directly instead of through Download, which would block until the download ended.
        _main._persistentDownloadMonitorPanel.DownloadEnclosures(Nothing, lf.FeedID, lfi.ItemID)
        ' The file appearing shows the download has begun writing before the cancel.
        WaitFor(Function() File.Exists(lf.LocalDirectory & "\ep1.mp3"))

        CType(GetType(DownloadMonitorPanel).GetProperty("btnCancelAll", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_main._persistentDownloadMonitorPanel), ToolStripButton).PerformClick()
        ' A fixed second of pumping instead of WaitFor, because no single state marks the end of
        ' both the cancel and the clearing of the list.
        Dim settle As Date = Now.AddSeconds(1)
        Do While Now < settle
            Application.DoEvents()
        Loop

        Assert.Equal(ILocalFeedItem.EnclosureStates.Canceled, lfi.EnclosureState)
        Assert.Equal("Download Canceled", lfi.HFComment)
        Assert.Equal(ILocalFeedItem.EnclosureStates.Complete, done.EnclosureState)
        ' No row is left, yet Episode 5 keeps its Complete state.
        Assert.Equal(0, Rows().Count)
    End Sub

    <Fact>
    Public Sub Id3Step_KeepsAnArtistAndTakesTheFeedTitleAsGenre()
        Dim lf As ILocalFeed = Subscribe()
        Dim lfi As ILocalFeedItem = ItemTitled(lf, "Episode 1")
        Dim mp3 As String = Path.Combine(_dir, "own.mp3")
        ' The served audio is copied and given its own artist, so the tag step runs on a file that
        ' already has a performer.
        File.WriteAllBytes(mp3, _mp3)
        Using t As TagLib.File = TagLib.File.Create(mp3)
            t.Tag.Performers = New String() {"Kept Artist"}
            t.Save()
        End Using
        lfi.EnclosureLocalPath = mp3
        lf.ChangeGenre = True
        lf.Genre = "!matchfeedtitle!" ' as the feed preferences panel writes it

        ' The non-public ReshapeID3TagAndFileName is invoked by reflection with the feed and item
        ' ids.
        GetType(DownloadMonitorPanel).GetMethod("ReshapeID3TagAndFileName", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(_main._persistentDownloadMonitorPanel, New Object() {lf.FeedID, lfi.ItemID})

        Using t As TagLib.File = TagLib.File.Create(mp3)
            Assert.Equal("Kept Artist", t.Tag.FirstPerformer)
            ' The genre placeholder becomes the feed's title, the existing performer stays, and an
            ' ID3v1 tag is also on disk.
            Assert.Equal("Fish Talk", t.Tag.FirstGenre)
            Assert.Equal("Episode 1", t.Tag.Title)
            Assert.True(t.TagTypesOnDisk.HasFlag(TagLib.TagTypes.Id3v1))
        End Using
    End Sub

    <Fact>
    Public Sub LookForDevices_MountsTheAssociatedDriveInTheSyncPanel()
        ' Relative paths now resolve inside the temp folder, so "E:" and "D:" below are created as
        ' folders there. The old directory is restored in Finally.
        Dim oldDir As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = _dir
        Try
            ' A Simple device as association leaves it: the drive E: (the folder "E:") tagged, and its devices row.
            File.WriteAllText(Path.Combine(Directory.CreateDirectory("E:").FullName, "hf.dat"), _main._appSettings.InstallationID & ";42")
            ' Polled before it, the drive D: whose hf.dat is empty is passed over.
            File.WriteAllText(Path.Combine(Directory.CreateDirectory("D:").FullName, "hf.dat"), "")
            ' The "42" in this row equals the value after the semicolon in the hf.dat of E:.
            _main._dsHF.devices.AdddevicesRow(1, "42", "MyDevice", 0, ":\", "0;0;0;0")
            ' Written through the table adapter so the device row is stored, not only held in the
            ' data set.
            _main._dsConfig.taDevices.Update(_main._dsHF)
            ' _plugins gets one entry naming the SimpleDevice assembly and class, so that device
            ' kind is available.
            _main._plugins = {New PluginService.AvailablePlugin With {.AssemblyPath = GetType(SimpleDevice.Device).Assembly.Location, .ClassName = GetType(SimpleDevice.Device).FullName}}
            _main.FillAllFeedsList()
            _main._persistentSynchronizationPanel.Show()
            ' The poll menu item is clicked while the current directory is still the temp folder.
            CType(GetType(frmMain).GetProperty("mnuOptions_PollForDevices", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_main), ToolStripMenuItem).PerformClick()
        Finally
            Environment.CurrentDirectory = oldDir
        End Try
        Dim panel As SynchronizationPanel = _main._persistentSynchronizationPanel
        Dim ddb = CType(GetType(SynchronizationPanel).GetProperty("ddbDevices", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), ToolStripDropDownButton)
        ' Exactly one drop-down item, tagged with drive E, which shows D was passed over.
        Assert.Equal("E"c, CType(ddb.DropDownItems.Cast(Of ToolStripItem)().Single().Tag, SynchronizationPanel.TSMITag).DriveLetter)
        Dim manualSync As ToolStripButton = CType(GetType(SynchronizationPanel).GetProperty("btnManualSync", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), ToolStripButton)
        Assert.True(manualSync.Enabled)

        ' While the device's automatic sync (of its menu tag) runs, a manual sync of it waits.
        Dim syncing = CType(GetType(SynchronizationPanel).GetField("_devicesBeingSynched", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), List(Of SynchronizationPanel.TSMITag))
        syncing.Add(CType(ddb.DropDownItems(0).Tag, SynchronizationPanel.TSMITag))
        Dim boxes As New List(Of String)
        ' StartClosingMessageBoxes closes message boxes while the click runs and records one text
        ' per box in boxes.
        Using ServicesTests.StartClosingMessageBoxes(boxes)
            manualSync.PerformClick()
        End Using
        Assert.Equal({"Device Being Synchronized"}, boxes.ToArray())
        ' The list still holds only the one tag, so the manual sync did not add a second entry for
        ' the device.
        Assert.Single(syncing)
    End Sub

End Class
