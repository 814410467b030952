Imports HappyFishDataSource

''' <summary>
''' The data source as the program joins it: HFDataSetConfiguration(path, False, create, False)
''' makes or opens the data file, HFDataSet fills the dataset, the TableAdapters save it.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class DataSourceTests

    ''' <summary>
    ''' Each call puts hf.sdf in its own new subfolder, so cleanup can delete the whole folder,
    ''' including files made beside the data file such as hf backup.db.
    ''' </summary>
    Private Shared Function NewDataFile() As String
        Return Path.Combine(Path.GetTempPath(), "hf-" & Guid.NewGuid().ToString("N"), "hf.sdf")
    End Function

    <Fact>
    Public Sub NewFeedAndItem_AreSavedAndReadBackWithTheirDatabaseIds()
        Dim file As String = NewDataFile()
        Try
            ' Create True makes the file; a new file already holds one applicationSettings row and
            ' no feeds.
            Dim config As New HFDataSetConfiguration(file, False, True, False)
            Dim ds As dsHappyFish = config.HFDataSet
            Assert.Equal(1, ds.applicationSettings.Count)
            Assert.Equal(0, ds.feeds.Count)

            Dim feed As dsHappyFish.feedsRow = ds.feeds.NewfeedsRow()
            feed.feedURL = "http://127.0.0.1/feed.xml"
            feed.title = "A feed"
            feed.dateAdded = New Date(2024, 5, 6, 7, 8, 9)
            ds.feeds.AddfeedsRow(feed)
            ' Update inserts the row, and Fill then reloads the table so feedid holds the id the
            ' database gave, which the item has to reference.
            config.taFeeds.Update(ds.feeds)
            config.taFeeds.Fill(ds.feeds)
            Dim feedID As Integer = ds.feeds(0).feedid

            Dim item As dsHappyFish.itemsRow = ds.items.NewitemsRow()
            item.feedid = feedID
            item.title = "First episode"
            ' 5000000000 is above Int32's maximum of 2147483647, so reading it back checks that
            ' the column keeps 64-bit lengths.
            item.enclosurelength = 5000000000L
            ds.items.AddItemsRow(item)
            config.taItems.Update(ds.items)

            ' A fresh configuration reads the file again instead of the rows still held in ds.
            Dim again As dsHappyFish = New HFDataSetConfiguration(file, False, False, False).HFDataSet
            Assert.Equal(1, again.feeds.Count)
            ' The database gives the ids: the dataset's own counter started at 0.
            Assert.Equal(1, again.feeds(0).feedid)
            Assert.Equal("A feed", again.feeds(0).title)
            Assert.Equal(New Date(2024, 5, 6, 7, 8, 9), again.feeds(0).dateAdded)
            Assert.Equal(1, again.items.Count)
            Assert.Equal(1, again.items(0).itemid)
            Assert.Equal(feedID, again.items(0).feedid)
            Assert.Equal(5000000000L, again.items(0).enclosurelength)
            ' ungroupedFeeds is also filled from the file and must list the saved feed with its id
            ' and title.
            Assert.Equal(1, again.ungroupedFeeds.Count)
            Assert.Equal(feedID, again.ungroupedFeeds(0).feedid)
            Assert.Equal("A feed", again.ungroupedFeeds(0).title)
        Finally
            IO.Directory.Delete(Path.GetDirectoryName(file), True)
        End Try
    End Sub

    <Fact>
    Public Sub DataFileThatCannotBeRead_FailsToTheCaller()
        Dim file As String = NewDataFile()
        Try
            ' Not a database at all.
            IO.Directory.CreateDirectory(Path.GetDirectoryName(file))
            ' Plain text in place of a database must make HFDataSet throw.
            IO.File.WriteAllText(file, "not a database, only text")
            Assert.ThrowsAny(Of Exception)(Function() New HFDataSetConfiguration(file, False, False, False).HFDataSet)

            ' A missing column, whose upgrade stops at the backup already there.
            Dim config As New HFDataSetConfiguration(file, False, True, False)
            ' The file is opened directly with SQLiteConnection; renaming devices.name leaves it
            ' readable but without a column the dataset expects.
            Using connection As New System.Data.SQLite.SQLiteConnection("Data Source=" & file)
                connection.Open()
                Using cmd As System.Data.SQLite.SQLiteCommand = connection.CreateCommand()
                    cmd.CommandText = "ALTER TABLE devices RENAME COLUMN name TO label"
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            ' An existing hf backup.db beside the data file stops the upgrade, so HFDataSet throws
            ' instead of reading the changed file.
            IO.File.WriteAllText(Path.Combine(Path.GetDirectoryName(file), "hf backup.db"), "")
            Assert.ThrowsAny(Of Exception)(Function() config.HFDataSet)
        Finally
            IO.Directory.Delete(Path.GetDirectoryName(file), True)
        End Try
    End Sub

    <Fact>
    Public Sub SavedSearch_KeepsItsRules()
        Dim file As String = NewDataFile()
        Try
            Dim config As New HFDataSetConfiguration(file, False, True, False)
            Dim ds As dsHappyFish = config.HFDataSet
            ' The search is saved and reloaded first so searchID is the database's id, which both
            ' rules then reference.
            ds.searches.AddsearchesRow("Long episodes")
            config.taSearches.Update(ds.searches)
            config.taSearches.Fill(ds.searches)
            Dim searchID As Integer = ds.searches(0).searchID
            ' Rules are stored as byte arrays with a sequence number; the rule at sequence 1 is
            ' later read back as {4, 5}, which checks that the blob survives intact.
            ds.searchRules.AddsearchRulesRow(New Byte() {1, 2, 3}, 0, searchID)
            ds.searchRules.AddsearchRulesRow(New Byte() {4, 5}, 1, searchID)
            config.taSearchRules.Update(ds.searchRules)

            Dim again As dsHappyFish = New HFDataSetConfiguration(file, False, False, False).HFDataSet
            Assert.Equal("Long episodes", again.searches(0).searchTitle)
            Assert.Equal(2, again.searchRules.Count)
            For Each rule As dsHappyFish.searchRulesRow In again.searchRules
                Assert.Equal(searchID, rule.searchID)
            Next
            Assert.Equal(New Byte() {4, 5}, again.searchRules.Select("searchSequence = 1")(0)("searchRule"))
            Assert.Equal(searchID, again.ungroupedSearches(0).searchID)
        Finally
            IO.Directory.Delete(Path.GetDirectoryName(file), True)
        End Try
    End Sub

End Class
