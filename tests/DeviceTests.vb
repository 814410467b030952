Imports HFInterfaces
Imports HappyFishDataSource

''' <summary>
''' The device plug-ins' jobs as the program joins them: a plug-in bound to its devices row and to
''' the program's feeds (LocalFeed over a fresh data file), synchronized with ConnectedDeviceArgs.
''' The working folder is a temporary one holding the drive, the folder `E:` (run with MONO_IOMAP=all,
''' as CI does, so that Mono takes "E:\x" as the file x in that folder).
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class DeviceTests
    Implements IDisposable

    ''' <summary>
    ''' The same value goes into the first field of hf.dat and into every plug-in's Initialize, so
    ''' tags written here match the ones the plug-ins write.
    ''' </summary>
    Private Const InstallationID As String = "test-installation"
    ''' <summary>
    ''' The constructor moves the working folder to _dir; Dispose moves it back to this saved value.
    ''' </summary>
    Private ReadOnly _oldDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own folder, data file and
    ''' drive folders.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "hfdev-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _config As HFDataSetConfiguration
    Private ReadOnly _ds As dsHappyFish
    ''' <summary>
    ''' The plug-ins get this list, and the assertions read the same LocalFeed objects, so state the
    ''' plug-ins set on them is visible to the test.
    ''' </summary>
    Private ReadOnly _feeds As New List(Of ILocalFeed)
    Private ReadOnly _parent As New ParentSpy

    ''' <summary>What the plug-in reports to the program.</summary>
    Private Class ParentSpy
        Implements IParent
        ''' <summary>
        ''' Device IDs passed to FinishDeviceAssociation, in call order; tests compare the whole
        ''' list to count associations.
        ''' </summary>
        Public Finished As New List(Of Integer)
        ''' <summary>
        ''' Items passed to ShowMirroredDeleteResults, checked by reference in the mirror-delete
        ''' test.
        ''' </summary>
        Public Mirrored As New List(Of ILocalFeedItem)
        Public Sub FinishDeviceAssociation(ByVal DeviceID As Integer) Implements IParent.FinishDeviceAssociation
            Finished.Add(DeviceID)
        End Sub
        Public Sub DissassociateDevice(ByVal DeviceID As Integer) Implements IParent.DissassociateDevice
        End Sub
        Public Sub DeviceSynchronizationComplete(ByVal DeviceID As Integer) Implements IParent.DeviceSynchronizationComplete
        End Sub
        Public Sub DisplayAlertMessage(ByVal Message As String, ByVal Caption As String, ByVal Button As MessageBoxButtons, ByVal Icon As MessageBoxIcon) Implements IParent.DisplayAlertMessage
            ' Any alert fails the test at once, turning a message box that would block the run
            ' into an exception.
            Throw New Exception(Message)
        End Sub
        Public Sub DeviceConnectionStatusChanged(ByVal DeviceID As Integer, ByVal State As IParent.DeviceConnctionStates) Implements IParent.DeviceConnectionStatusChanged
        End Sub
        Public Sub ShowMirroredDeleteResults(ByRef lfi As ILocalFeedItem) Implements IParent.ShowMirroredDeleteResults
            Mirrored.Add(lfi)
        End Sub
    End Class

    ''' <summary>A fresh data file with one feed of two downloaded episodes (item ids 1 and 2).</summary>
    Public Sub New()
        ' The data file and the E: folder are made relative to the working folder, so _dir becomes
        ' the working folder before anything else.
        Directory.CreateDirectory(_dir)
        Environment.CurrentDirectory = _dir
        _config = New HFDataSetConfiguration(Path.Combine(_dir, "hf.sdf"), False, True, False)
        _ds = _config.HFDataSet
        ' The feed is saved and reloaded first so its feedid is the database's id, which each item
        ' then takes.
        _ds.feeds.AddfeedsRow(NewFeedRow())
        _config.taFeeds.Update(_ds.feeds)
        _config.taFeeds.Fill(_ds.feeds)
        For Each title As String In New String() {"Episode one", "Episode two"}
            Dim item As dsHappyFish.itemsRow = _ds.items.NewitemsRow()
            item.feedid = _ds.feeds(0).feedid
            item.title = title
            ' Each item points at a real MP3 and is marked Downloaded, so a sync has a file to
            ' copy.
            item.enclosurelocalpath = NewMp3(title)
            item.enclosurestate = ILocalFeedItem.EnclosureStates.Downloaded
            _ds.items.AdditemsRow(item)
        Next
        _config.taItems.Update(_ds.items)
        ' Reloading after Update gives the items the database's ids, 1 and 2, before LocalFeed is
        ' built over the dataset.
        _config.taItems.Fill(_ds.items)
        ' LocalFeed is built over the same dataset and table adapters the test uses, for the one
        ' feed's id.
        _feeds.Add(New HappyFish.LocalFeed(_ds, _config.taFeeds, _config.taItems, _config.taFeedSync, _config.taItemSyncs, _ds.feeds(0).feedid, False))
    End Sub

    Private Function NewFeedRow() As dsHappyFish.feedsRow
        Dim feed As dsHappyFish.feedsRow = _ds.feeds.NewfeedsRow()
        feed.feedURL = "http://127.0.0.1/feed.xml"
        feed.title = "Test Feed"
        feed.dateAdded = Now
        Return feed
    End Function

    ''' <summary>A short MP3 file (silent frames) whose ID3 title is the given title.</summary>
    Private Function NewMp3(ByVal title As String) As String
        ' Spaces are removed from the title to name the file; for example, 'Episode one' gives
        ' EpisodeOne.mp3 in _dir.
        Dim file As String = Path.Combine(_dir, title.Replace(" ", "") & ".mp3")
        Dim frame(416) As Byte
        frame(0) = &HFF : frame(1) = &HFB : frame(2) = &H90
        Using fs As New FileStream(file, FileMode.Create)
            ' The same frame buffer is written 20 times to make the audio data.
            For i As Integer = 1 To 20
                fs.Write(frame, 0, frame.Length)
            Next
        End Using
        ' Once the audio exists, ID3COM links to the file and saves a version 2 tag that carries
        ' the title.
        Dim tag As ID3COM.ID3ComTag = New ID3COM.ID3ComTag
        tag.Link(file)
        tag.Title = title
        tag.SaveV2Tag()
        Return file
    End Function

    ''' <summary>A Simple device as association leaves it: tagged drive E: and its devices row.</summary>
    Private Function NewSimpleDevice() As SimpleDevice.Device
        ' CreateDirectory("E:") makes a folder named E: under _dir; hf.dat holds the installation
        ' ID and the tag 42, separated by ';', in the same form that association writes.
        IO.File.WriteAllText(Path.Combine(Directory.CreateDirectory("E:").FullName, "hf.dat"), InstallationID & ";42")
        ' Where "E:\" is no folder (Mono without MONO_IOMAP=all) the Simple device would stop on its message box.
        Assert.True(Directory.Exists(Path.GetFullPath("E:\")), "run with MONO_IOMAP=all")
        ' The row's devicetag '42' matches the tag in hf.dat, and type 1 is the type association
        ' gives a Simple device, as the association test checks.
        _ds.devices.AdddevicesRow(NewDeviceRow(1, "42", "MyDevice", "0;0;0;0"))
        Return BindDevice(New SimpleDevice.Device)
    End Function

    Private Function NewDeviceRow(ByVal type As Integer, ByVal tag As String, ByVal name As String, ByVal settings As String) As dsHappyFish.devicesRow
        Dim dr As dsHappyFish.devicesRow = _ds.devices.NewdevicesRow()
        dr.devicetype = type
        dr.devicetag = tag
        dr.name = name
        dr.autosync = 0
        dr.syncdir = ":\"
        dr.devicespecificsettings = settings
        Return dr
    End Function

    Private Function BindDevice(Of T As IDevice)(ByVal device As T) As T
        ' Saving before Fill gives the new row its database id; the last row is then the one just
        ' added, and FillDeviceInfo binds the plug-in to it.
        _config.taDevices.Update(_ds)
        _config.taDevices.Fill(_ds.devices)
        ' The plug-in first receives the spy parent, the feed list, the dataset and the devices
        ' adapter, and is then bound to the saved row.
        device.Initialize(_parent, _feeds, _ds, _config.taDevices, InstallationID)
        device.FillDeviceInfo(_ds.devices(_ds.devices.Count - 1))
        Return device
    End Function

    Private Sub Sync(ByVal device As IDevice, ByVal profile As ILocalFeed.SyncProfileTypes)
        ' The profile is stored on the feed per device ID, so it applies only to this device; the
        ' sync then targets drive letter E, which MONO_IOMAP maps to the E: folder in _dir.
        _feeds(0).SyncProfileType(device.DeviceID) = profile
        device.Synchronize(New HappyFish.ConnectedDeviceArgs("E"c, True), 5)
    End Sub

    Private Function OnDevice(ByVal item As Integer) As Boolean
        ' Looks for the item's enclosure file name inside the E: folder, that is, whether the sync
        ' left a copy on the device.
        Return IO.File.Exists(Path.Combine(_dir, "E:", _feeds(0).Items(item).EnclosureFileName))
    End Function

    <Fact>
    Public Sub SimpleDevice_Associate_TagsTheChosenDriveAndAddsItsRow()
        Directory.CreateDirectory("E:")
        Dim device As New SimpleDevice.Device
        device.Initialize(_parent, _feeds, _ds, _config.taDevices, InstallationID)
        ' The folder dialog, then the new device's settings dialog, are answered as a user would.
        Answering(Path.Combine(_dir, "E:"), AddressOf device.AssociateDevice)

        ' hf.dat reads 'installation;tag'; its tag part must equal the new row's devicetag, which
        ' ties the drive to its row.
        Dim tag() As String = IO.File.ReadAllText(Path.Combine(_dir, "E:", "hf.dat")).Split(";"c)
        Assert.Equal(InstallationID, tag(0))
        Assert.Equal(1, _ds.devices.Count)
        Assert.Equal(tag(1), _ds.devices(0).devicetag)
        Assert.Equal(1, _ds.devices(0).devicetype)
        Assert.Equal(New Integer() {_ds.devices(0).deviceid}, _parent.Finished.ToArray)

        ' The same drive chosen again (by a new plug-in, as Add Device makes one): its settings
        ' dialog shows the stored name, and OK keeps the one row.
        Dim name As String = _ds.devices(0).name
        Dim again As New SimpleDevice.Device
        again.Initialize(_parent, _feeds, _ds, _config.taDevices, InstallationID)
        ' The second plug-in finds the hf.dat already on E:, so it reuses the stored row instead
        ' of adding a new one.
        Answering(Path.Combine(_dir, "E:"), AddressOf again.AssociateDevice)
        ' Assert.Single also checks that no second row appeared, and the stored name must survive
        ' OK unchanged.
        Assert.Equal(name, Assert.Single(_ds.devices).name)
        ' The second association reports the existing device's id, so Finished now holds that id
        ' twice.
        Assert.Equal(New Integer() {_ds.devices(0).deviceid, _ds.devices(0).deviceid}, _parent.Finished.ToArray)
    End Sub

    ''' <summary>Runs the job while a timer answers its dialogs.</summary>
    Private Shared Sub Answering(ByVal folder As String, ByVal job As Action)
        ' A Windows Forms Timer ticks through the UI thread's message loop, which a modal dialog
        ' inside job keeps running, so AnswerDialogs runs every 300 ms while ShowDialog waits.
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, Sub() AnswerDialogs(folder)
        answer.Start()
        job()
        ' The timer stops once job returns, so it does not answer dialogs opened later.
        answer.Stop()
    End Sub

    Private Shared Sub AnswerDialogs(ByVal folder As String)
        ' Each tick answers at most one window: the settings panel by clicking OK, a message box
        ' by closing it, or a form with a FolderBrowserDialog field by setting its path; the
        ' Return after each leaves other windows for later ticks.
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "DevicesPanel" Then
                CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                Return
            ElseIf f.GetType.FullName.Contains("MessageBox") Then
                f.Close()
                Return
            End If
            ' Non-public instance fields are searched because the folder dialog is held in a
            ' private field of the form that shows it.
            For Each fi As Reflection.FieldInfo In f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim fb As FolderBrowserDialog = TryCast(fi.GetValue(f), FolderBrowserDialog)
                If fb IsNot Nothing Then
                    fb.SelectedPath = folder
                    ' Setting DialogResult on a modal form closes it with that result, so the
                    ' caller reads SelectedPath as if a user had chosen the folder.
                    f.DialogResult = DialogResult.OK
                    Return
                End If
            Next
        Next
    End Sub

    <Fact>
    Public Sub SimpleDevice_ProfileAll_CopiesTheDownloadsAndProfileNo_RemovesThem()
        Dim device As SimpleDevice.Device = NewSimpleDevice()
        ' Profile All copies both downloads to E: and marks item 0 as synced for this device;
        ' profile No then removes both files and clears that mark.
        Sync(device, ILocalFeed.SyncProfileTypes.All)
        Assert.True(OnDevice(0) AndAlso OnDevice(1))
        Assert.True(_feeds(0).Items(0).SyncDone(device.DeviceID))

        Sync(device, ILocalFeed.SyncProfileTypes.No)
        Assert.False(OnDevice(0) OrElse OnDevice(1))
        Assert.False(_feeds(0).Items(0).SyncDone(device.DeviceID))
    End Sub

    <Fact>
    Public Sub SimpleDevice_MostRecentOne_KeepsOnlyTheNewestItem()
        Dim device As SimpleDevice.Device = NewSimpleDevice()
        Sync(device, ILocalFeed.SyncProfileTypes.All)
        ' Both items are on the device at this point; a recent count of 1 under MostRecent keeps
        ' only item 1, added second, and removes item 0.
        _feeds(0).SyncRecentCount(device.DeviceID) = 1
        Sync(device, ILocalFeed.SyncProfileTypes.MostRecent)
        Assert.False(OnDevice(0))
        Assert.True(OnDevice(1))
    End Sub

    <Fact>
    Public Sub SimpleDevice_MirrorDelete_MarksTheItemWhoseFileWasRemovedFromTheDevice()
        Dim device As SimpleDevice.Device = NewSimpleDevice()
        ' With MirrorDelete on, a file removed from the device between syncs marks its item
        ' Deleted with a comment and reports it to the parent, while item 1 stays Downloaded.
        device.MirrorDelete = True
        Sync(device, ILocalFeed.SyncProfileTypes.All)
        IO.File.Delete(Path.Combine(_dir, "E:", _feeds(0).Items(0).EnclosureFileName))

        Sync(device, ILocalFeed.SyncProfileTypes.All)
        Assert.Equal(ILocalFeedItem.EnclosureStates.Deleted, _feeds(0).Items(0).EnclosureState)
        Assert.Equal("Enclosue deleted from device and mirrored to library.", _feeds(0).Items(0).HFComment)
        Assert.Same(_feeds(0).Items(0), Assert.Single(_parent.Mirrored))
        Assert.Equal(ILocalFeedItem.EnclosureStates.Downloaded, _feeds(0).Items(1).EnclosureState)
    End Sub

    <Fact>
    Public Sub ITunesDevice_AddsTheTrackToTheLibraryAndRemovesIt()
        ' Type 3 is the devices type this test and the sync-panel test give to rows for the iTunes
        ' plug-in.
        _ds.devices.AdddevicesRow(NewDeviceRow(3, "3", "iTunes Library", "0;0;0;none"))
        Dim device As iTunesDevice.Device = BindDevice(New iTunesDevice.Device)
        Dim library As iTunesLib.IITPlaylist = New iTunesLib.iTunesApp().LibraryPlaylist

        Sync(device, ILocalFeed.SyncProfileTypes.SyncNewest)
        Dim track As iTunesLib.IITTrack = library.Search("Episode one", iTunesLib.ITPlaylistSearchField.ITPlaylistSearchFieldSongNames).Item(1)
        ' Tracks the plug-in adds carry the comment #hfsync#, and without re-encoding the track
        ' points at the episode's own file.
        Assert.Equal("#hfsync#", track.Comment)
        Assert.Equal(_feeds(0).Items(0).EnclosureLocalPath, track.Location)
        Assert.True(_feeds(0).Items(0).SyncDone(device.DeviceID))

        ' NoSync removes the added tracks, so a search for 'Episode' finds nothing and the item's
        ' sync mark is cleared.
        Sync(device, ILocalFeed.SyncProfileTypes.NoSync)
        Assert.Null(library.Search("Episode", iTunesLib.ITPlaylistSearchField.ITPlaylistSearchFieldAll))
        Assert.False(_feeds(0).Items(0).SyncDone(device.DeviceID))

        ' Re-encoded, the converted track stays in the library and goes into its feed's playlist.
        device.Encoding = "MP3 Encoder"
        ' With an encoder set, the track is a converted copy whose location differs from the
        ' episode file; it is still tagged and, with Feed playlists, filed in a playlist named
        ' after the feed title.
        device.CreatePlaylists = iTunesDevice.Device.PlaylistOptions.Feed
        Sync(device, ILocalFeed.SyncProfileTypes.SyncNewest)
        track = New iTunesLib.iTunesApp().LibrarySource.Playlists.ItemByName("Test Feed").Tracks.ItemByName("Episode one")
        Assert.Equal("#hfsync#", track.Comment)
        Assert.NotEqual(_feeds(0).Items(0).EnclosureLocalPath, track.Location)
        Sync(device, ILocalFeed.SyncProfileTypes.NoSync)
        Assert.Null(library.Search("Episode", iTunesLib.ITPlaylistSearchField.ITPlaylistSearchFieldAll))
    End Sub

    <Fact>
    Public Sub IPodDevice_Associate_TagsTheDriveLabelledWithItsNameAndSyncPutsTheDownloadsOnIt()
        ' F: is a folder whose label.txt reads FISHPOD, and iTunesLib.xml in the working folder
        ' lists an IPod source of that name; association is expected to match the two and tag the
        ' F: folder.
        IO.File.WriteAllText(Path.Combine(Directory.CreateDirectory("F:").FullName, "label.txt"), "FISHPOD")
        IO.File.WriteAllText("iTunesLib.xml", "<iTunesLib><source kind=""IPod"" name=""FISHPOD""/></iTunesLib>")
        Dim device As New iPodDevice.Device
        device.Initialize(_parent, _feeds, _ds, _config.taDevices, InstallationID)
        Answering(Nothing, AddressOf device.AssociateDevice)

        ' hf.dat on F: holds the installation ID and the new row's tag, and the row takes the
        ' label as its name.
        Assert.Equal(InstallationID & ";" & _ds.devices(0).devicetag, IO.File.ReadAllText(Path.Combine(_dir, "F:", "hf.dat")))
        Assert.Equal("FISHPOD", _ds.devices(0).name)
        Assert.Equal(New Integer() {_ds.devices(0).deviceid}, _parent.Finished.ToArray)
        Sync(device, ILocalFeed.SyncProfileTypes.All)
        ' The synced episodes land in the playlist named after the device, inside the source of
        ' that name; both titles contain 'Episode', so the count is 2.
        Dim onIPod As iTunesLib.IITPlaylist = New iTunesLib.iTunesApp().Sources.ItemByName("FISHPOD").Playlists.ItemByName("FISHPOD")
        Assert.Equal(2, onIPod.Search("Episode", iTunesLib.ITPlaylistSearchField.ITPlaylistSearchFieldSongNames).Count)

        ' Added again when its row holds an older name (the iPod was renamed since), the tagged
        ' iPod is recognised and the program is handed its device ID.
        _ds.devices(0).name = "OLDPOD"
        Dim again As New iPodDevice.Device
        again.Initialize(_parent, _feeds, _ds, _config.taDevices, InstallationID)
        Answering(Nothing, AddressOf again.AssociateDevice)
        ' Even though the row's name has changed, the second FinishDeviceAssociation carries the
        ' existing row's id.
        Assert.Equal(New Integer() {_ds.devices(0).deviceid, _ds.devices(0).deviceid}, _parent.Finished.ToArray)
    End Sub

    ''' <summary>The main window over this data file, with the iTunes plug-in as its one plug-in.</summary>
    Private Function NewMain() As HappyFish.frmMain
        ' The form's fields are set directly, so it runs over this test's file and feeds with a
        ' single plug-in entry, found by assembly path and class name.
        Dim main As New HappyFish.frmMain
        main._dsConfig = _config
        main._dsHF = _ds
        main._appSettings = New HappyFish.ApplicationSettings(_ds, _config.taAppSettings)
        main._allFeeds = _feeds
        main._plugins = {New HappyFish.PluginService.AvailablePlugin With {.AssemblyPath = GetType(iTunesDevice.Device).Assembly.Location, .ClassName = "iTunesDevice.Device"}}
        Return main
    End Function

    <Fact>
    Public Sub ITunesDevice_CanBeSynchronizedRightAfterItIsAdded()
        Dim main As HappyFish.frmMain = NewMain()
        ' Showing the panel builds its toolbar, which is then found by name anywhere among its
        ' controls.
        main._persistentSynchronizationPanel.Show()
        Dim bar As ToolStrip = CType(main._persistentSynchronizationPanel.Controls.Find("tsSynchronization", True)(0), ToolStrip)
        ' The first entry under Add Device adds an iTunes device, and the timer answers any
        ' dialogs it opens.
        Answering(Nothing, AddressOf CType(bar.Items("ddbAddDevice"), ToolStripDropDownButton).DropDownItems(0).PerformClick)

        Dim synchronize As ToolStripItem = bar.Items("btnManualSync")
        ' Manual sync must be enabled for the new device at once, without reloading the panel.
        Assert.True(synchronize.Enabled)
        _feeds(0).SyncProfileType(_ds.devices(0).deviceid) = ILocalFeed.SyncProfileTypes.SyncNewest
        synchronize.PerformClick()
        Dim library As iTunesLib.IITPlaylist = New iTunesLib.iTunesApp().LibraryPlaylist
        ' The sync continues after the click returns, so the test pumps messages for up to 10
        ' seconds until an episode shows up in the library.
        Dim until As Date = Now.AddSeconds(10)
        Do While library.Search("Episode", iTunesLib.ITPlaylistSearchField.ITPlaylistSearchFieldAll) Is Nothing AndAlso Now < until
            Application.DoEvents()
        Loop
        Assert.NotNull(library.Search("Episode one", iTunesLib.ITPlaylistSearchField.ITPlaylistSearchFieldSongNames))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub SyncPanel_ListsADeviceWithoutItsPlugin_AndMarksEverySingleInstanceDeviceConnected()
        ' First a row whose plug-in is not loaded, then two iTunes rows, the first set to auto-sync.
        _ds.devices.AdddevicesRow(NewDeviceRow(77, "9", "Gone Player", "0;0;0;0"))
        ' autosync 1 marks this row for the new-material sync below; the second iTunes row keeps
        ' 0.
        Dim auto As dsHappyFish.devicesRow = NewDeviceRow(3, "3", "iTunes Library", "0;0;0;none")
        auto.autosync = 1
        _ds.devices.AdddevicesRow(auto)
        _ds.devices.AdddevicesRow(NewDeviceRow(3, "4", "Second Library", "0;0;0;none"))
        ' Saving gives all three rows database ids before the form reads them.
        _config.taDevices.Update(_ds)
        Dim main As HappyFish.frmMain = NewMain()
        Dim panel As HappyFish.SynchronizationPanel = main._persistentSynchronizationPanel
        ' The panel's message on the missing plug-in is answered.
        Answering(Nothing, AddressOf panel.Show)

        Dim bar As ToolStrip = CType(panel.Controls.Find("tsSynchronization", True)(0), ToolStrip)
        ' The first row, whose type 77 has no loaded plug-in, is the one shown on the device
        ' button, and Options is disabled for it.
        Assert.Equal("Gone Player", bar.Items("ddbDevices").Text)
        Assert.False(bar.Items("btnOptions").Enabled)
        Dim marks As New List(Of Char)
        For Each tsmi As ToolStripItem In CType(bar.Items("ddbDevices"), ToolStripDropDownButton).DropDownItems
            marks.Add(CType(tsmi.Tag, HappyFish.SynchronizationPanel.TSMITag).DriveLetter)
        Next
        ' One DriveLetter per menu entry in row order: Nothing for the row without a plug-in, and
        ' '0' for both iTunes rows, the mark the test takes as connected.
        Assert.Equal(New Char() {Nothing, "0"c, "0"c}, marks.ToArray)

        ' New material passes over the device without its plug-in.
        panel.SyncNewMaterialToWaitingDevices(Nothing)
        ' After SyncNewMaterialToWaitingDevices, the private _devicesBeingSynched list is read by
        ' reflection and must drain to empty within 10 seconds, showing the plug-in-less row did
        ' not stall the sync.
        Dim syncing = CType(GetType(HappyFish.SynchronizationPanel).GetField("_devicesBeingSynched", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(panel), List(Of HappyFish.SynchronizationPanel.TSMITag))
        Dim until As Date = Now.AddSeconds(10)
        Do While syncing.Count > 0 AndAlso Now < until
            Application.DoEvents()
        Loop
        Assert.Empty(syncing)
        main.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The working folder moves back before _dir is deleted, because the process still points
        ' into it.
        Environment.CurrentDirectory = _oldDir
        Try
            ' An IOException while deleting is caught and ignored, so a file still held open does
            ' not fail the test.
            Directory.Delete(_dir, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
