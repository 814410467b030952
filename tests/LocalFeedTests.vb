Imports HappyFish
Imports HappyFishDataSource
Imports HFInterfaces

''' <summary>
''' The program's feeds (LocalFeed), items (LocalFeedItem) and settings (ApplicationSettings) over
''' a fresh data file: schedules, synchronization profiles per device, enclosure deletion.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class LocalFeedTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so each test gets its own folder
    ''' under the temp path, and the data file and enclosure it writes never meet another test's.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "hf-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' IOException also covers DirectoryNotFoundException, so a test that never created the folder
    ''' still disposes quietly.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            IO.Directory.Delete(_folder, True)
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>A fresh data file with one feed (global schedule, as Feed.AddFeed makes it) and one item.</summary>
    Private Function NewFeed(ByRef file As String, ByRef config As HFDataSetConfiguration, ByRef ds As dsHappyFish) As LocalFeed
        ' The same path is used on every call, so each test's data file sits in its own instance
        ' folder.
        file = Path.Combine(_folder, "hf.sdf")
        config = New HFDataSetConfiguration(file, False, True, False)
        ds = config.HFDataSet
        Dim feed As dsHappyFish.feedsRow = ds.feeds.NewfeedsRow()
        feed.feedURL = "http://127.0.0.1/feed.xml" : feed.title = "A feed" : feed.scheduleType = 1
        feed.checkintervalunit = 1 : feed.checkintervalcount = 2 : feed.checkstarttime = 0
        ' Putting the next check 150 minutes in the past makes the feed due, and one 2-hour step
        ' is not enough to pass now: due + 2h is 30 minutes ago, due + 4h is 90 minutes ahead.
        feed.checknext = Now.AddMinutes(-150)
        ds.feeds.AddfeedsRow(feed)
        ' Update writes the new row and Fill reads it back, so ds.feeds(0).feedid holds the id the
        ' database assigned, which the item row below needs.
        config.taFeeds.Update(ds.feeds) : config.taFeeds.Fill(ds.feeds)
        Dim item As dsHappyFish.itemsRow = ds.items.NewitemsRow()
        item.feedid = ds.feeds(0).feedid : item.title = "Episode" : item.deleted = 0
        item.enclosurestate = ILocalFeedItem.EnclosureStates.Complete
        ds.items.AdditemsRow(item)
        config.taItems.Update(ds.items) : config.taItems.Fill(ds.items)
        Dim category As dsHappyFish.itemCategoriesRow = ds.itemCategories.NewitemCategoriesRow()
        category.itemid = ds.items(0).itemid : category.category = "News" : category.domain = "http://127.0.0.1/cat"
        ds.itemCategories.AdditemCategoriesRow(category)
        config.taItemCats.Update(ds.itemCategories) : config.taItemCats.Fill(ds.itemCategories)
        ' The LocalFeed works on the filled dataset through the same table adapters the rows were
        ' written with.
        Return New LocalFeed(ds, config.taFeeds, config.taItems, config.taFeedSync, config.taItemSyncs, ds.feeds(0).feedid, False)
    End Function

    <Fact>
    Public Sub Schedules_GiveTheNextCheckAfterNow()
        Dim file As String = Nothing, config As HFDataSetConfiguration = Nothing, ds As dsHappyFish = Nothing
        Dim lf As LocalFeed = NewFeed(file, config, ds)
        ' A due feed keeps its rhythm: 2.5 hours late on a 2-hour schedule gives 1.5 hours from now.
        Dim due As Date = lf.NextCheck
        lf.SetNextCheckTime(False)
        ' SetNextCheckTime adds whole intervals until the time is past now, giving the due time
        ' plus two intervals.
        Assert.Equal(due.AddHours(4), lf.NextCheck)
        ' A weekly schedule: the next Wednesday at the start time.
        lf.CheckIntervalUnit = IApplicationSettings.CheckIntervalUnits.Wed
        lf.CheckStartTime = New TimeSpan(18, 30, 0)
        lf.SetNextCheckTime(True)
        Assert.Equal(DayOfWeek.Wednesday, lf.NextCheck.DayOfWeek)
        Assert.Equal(New TimeSpan(18, 30, 0), lf.NextCheck.TimeOfDay)
        ' Together with the two checks above, this shows the weekly rule picks the first Wednesday
        ' 18:30 ahead of now.
        Assert.InRange(lf.NextCheck, Now, Now.AddDays(7))
        ' The fresh data file's global schedule (every hour from midnight): the next full hour.
        Dim settings As New ApplicationSettings(ds, config.taAppSettings)
        Dim nextGlobal As Date = settings.BootstrapNewGlobalCheckTime()
        ' Minute and Second are never negative, so a sum of zero means both are zero: the time
        ' falls on a full hour.
        Assert.Equal(0, nextGlobal.Minute + nextGlobal.Second)
        Assert.InRange(nextGlobal, Now, Now.AddHours(1))
    End Sub

    <Fact>
    Public Sub SyncProfiles_AreKeptPerDevice_AndResetForgetsOnlyWhatWasCopied()
        Dim file As String = Nothing, config As HFDataSetConfiguration = Nothing, ds As dsHappyFish = Nothing
        Dim lf As LocalFeed = NewFeed(file, config, ds)
        lf.SyncProfileType(3) = ILocalFeed.SyncProfileTypes.MostRecent
        lf.Items(0).DoSync(3) = True
        lf.Items(0).SyncDone(3) = True
        ' The reset is checked only after reloading: the profile reads SyncRecent, DoSync(3) stays
        ' True and SyncDone(3) is cleared.
        lf.ResetDeviceProfile(3)
        ' Sync switched off for an item already copied to a device is kept.
        lf.Items(0).DoSync(5) = True
        lf.Items(0).SyncDone(5) = True
        lf.Items(0).DoSync(5) = False

        ' A second configuration over the same file gives a dataset read from disk, so every
        ' assertion below checks what was saved, not the rows changed in memory.
        Dim again As dsHappyFish = New HFDataSetConfiguration(file, False, False, False).HFDataSet
        Dim lf2 As New LocalFeed(again, config.taFeeds, config.taItems, config.taFeedSync, config.taItemSyncs, lf.FeedID, False)
        Assert.Equal(ILocalFeed.SyncProfileTypes.SyncRecent, lf2.SyncProfileType(3))
        ' Device 4 was never given a profile and reads Ignore.
        Assert.Equal(ILocalFeed.SyncProfileTypes.Ignore, lf2.SyncProfileType(4))
        Assert.True(lf2.Items(0).DoSync(3))
        Assert.False(lf2.Items(0).SyncDone(3))
        Assert.False(lf2.Items(0).DoSync(5))
        Assert.Equal(New String() {"News"}, lf2.Items(0).Categories)
        Assert.Equal("http://127.0.0.1/cat", lf2.Items(0).CategoryDomains("News"))
    End Sub

    <Fact>
    Public Sub DeleteEnclosure_TakesTheFileAwayForEachAction()
        Dim file As String = Nothing, config As HFDataSetConfiguration = Nothing, ds As dsHappyFish = Nothing
        Dim lfi As ILocalFeedItem = NewFeed(file, config, ds).Items(0)
        ' The enclosure sits beside the data file, so Dispose removes it with the folder.
        Dim enclosure As String = Path.Combine(Path.GetDirectoryName(file), "episode.mp3")
        lfi.EnclosureLocalPath = enclosure
        ' Each round writes the file again and sets the state back to Complete, so both actions
        ' start from the same state.
        For Each action As ILocalFeedItem.DeleteEnclosureActions In New ILocalFeedItem.DeleteEnclosureActions() {ILocalFeedItem.DeleteEnclosureActions.JustDelete, ILocalFeedItem.DeleteEnclosureActions.Recycle}
            IO.File.WriteAllText(enclosure, "mp3")
            lfi.EnclosureState = ILocalFeedItem.EnclosureStates.Complete
            lfi.DeleteEnclosure(action)
            Assert.False(IO.File.Exists(enclosure))
            Assert.Equal(ILocalFeedItem.EnclosureStates.Deleted, lfi.EnclosureState)
        Next
        ' Deleting the item while keeping its enclosure leaves the file.
        IO.File.WriteAllText(enclosure, "mp3")
        lfi.Delete(True)
        Assert.True(lfi.Deleted)
        Assert.True(IO.File.Exists(enclosure))
    End Sub
End Class
