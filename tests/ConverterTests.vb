Imports System.Data
Imports System.Diagnostics
Imports System.Data.SqlServerCe
Imports System.Data.SQLite
Imports HappyFishDataSource
Imports TorveMex

''' <summary>
''' The data converter: SqlCeDataPipe over the current data file, and the copy of a previous
''' version's database into it.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class ConverterTests

    ''' <summary>
    ''' Builds a fresh path under the temp folder without creating anything there; the GUID name
    ''' keeps each test's files apart from every other run's.
    ''' </summary>
    Private Shared Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
    End Function

    <Fact>
    Public Sub SqlCeDataPipe_AddsAndChangesRowsThroughADataSet()
        Dim file As String = TempFile(".sdf")
        Try
            ' The path from TempFile does not exist yet, so the CREATE TABLE below only succeeds
            ' because opening the pipe's connection makes the file.
            Dim pipe As New SqlCeDataPipe("Data Source=" & file)
            pipe.ExecuteNonQuery("CREATE TABLE devices (deviceid integer primary key, name varchar(50))")
            ' Values travel as SqlCeParameter objects whose names match the @ placeholders in the
            ' statement text.
            pipe.ExecuteNonQuery("INSERT INTO devices (deviceid, name) VALUES (@id, @name)", _
                New List(Of SqlCeParameter) From {New SqlCeParameter("@id", 1), New SqlCeParameter("@name", "Player")})

            ' After the two edits below the table holds one Modified row and one Added row, so the
            ' update has to issue both an UPDATE and an INSERT.
            Dim ds As DataSet = pipe.GetDataSet("SELECT * FROM devices", "devices")
            ds.Tables("devices").Rows(0)("name") = "Renamed"
            ds.Tables("devices").Rows.Add(2, "Second")
            ' The same SELECT is passed again so the pipe can derive the update commands for that
            ' table; after this the file, not only the dataset, holds both changes.
            pipe.UpdateDataBaseFromDataSet(ds, "SELECT * FROM devices", "devices")

            ' The string-array overload reloads whole tables by name into a new dataset, so the
            ' counts come from the file: 1 original row plus 1 added gives 2.
            Dim again As DataSet = pipe.GetDataSet(New String() {"devices"})
            Assert.Equal(2, again.Tables("devices").Rows.Count)
            Assert.Equal("Renamed", pipe.ExecuteScalar("SELECT name FROM devices WHERE deviceid = 1"))
        Finally
            ' Pooled SQLite connections can keep the file open; clearing the pools lets the delete
            ' below succeed.
            SQLiteConnection.ClearAllPools()
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' A previous version's database (lower-case tables, genre and text dates) with two feeds
    ''' and their items; the second feed's texts (genre, link, image ...) are NULL.
    ''' </summary>
    Friend Shared Sub MakePreviousDatabase(ByVal file As String)
        ' The path is quoted inside the connection string so characters in a temp path, such as
        ' spaces or ';', do not break its parsing.
        Using connection As New SQLiteConnection("data source=""" & file & """")
            connection.Open()
            ' All statements share one command text separated by ';', and the SQLite provider runs
            ' them in turn. Feed 11 carries the values the converter test checks (genre, text ttl
            ' '60', a text pubdate, item 101's length 1234.0), while feed 12 and items 102 and 103
            ' hold NULLs, so the copy must cope with missing values.
            Using cmd As New SQLiteCommand( _
                "CREATE TABLE feeds(feedid integer primary key, feedURL varchar(2048), dateAdded datetime, localDirectory varchar(520), title varchar(255), link varchar(2048), description varchar(1024), managingEditor varchar(128), webMaster varchar(128), genre varchar(50), changegenre integer, pubdate varchar(50), ttl varchar(10), imageurl varchar(2048)); " & _
                "CREATE TABLE items(itemid integer primary key, feedid integer, title varchar(255), pubdate varchar(50), enclosurelength double); " & _
                "CREATE TABLE feedcategories(categoryid integer primary key, feedid integer, category varchar(255), domain varchar(255)); " & _
                "CREATE TABLE itemcategories(categoryid integer primary key, itemid integer, category varchar(255), domain varchar(255)); " & _
                "CREATE TABLE devices(deviceid integer primary key, devicetype integer, name varchar(50)); " & _
                "CREATE TABLE feedsynchronizations(feedsyncid integer primary key, feedid integer, deviceid integer); " & _
                "CREATE TABLE itemsynchronizations(itemsyncid integer primary key, itemid integer, deviceid integer); " & _
                "INSERT INTO feeds VALUES (11, 'http://127.0.0.1/a.xml', '2007-05-01 10:00:00', NULL, 'Feed A', 'http://127.0.0.1/a', 'First', 'me', 'me', 'Podcast', 1, 'Tue, 10 Jun 2003 04:00:00 GMT', '60', 'http://127.0.0.1/a.png'); " & _
                "INSERT INTO feeds VALUES (12, 'http://127.0.0.1/b.xml', '2007-05-01 10:00:00', NULL, 'Feed B', NULL, NULL, NULL, NULL, NULL, 0, 'Tue, 10 Jun 2003 04:00:00 GMT', '', NULL); " & _
                "INSERT INTO items VALUES (101, 11, 'A one', 'Tue, 10 Jun 2003 04:00:00 GMT', 1234.0); " & _
                "INSERT INTO items VALUES (102, 11, 'A two', NULL, NULL); " & _
                "INSERT INTO items VALUES (103, 12, 'B one', NULL, NULL);", connection)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Convert_CopiesFeedsAndItemsIntoTheCurrentDataFile()
        Dim previousFile As String = TempFile(".db")
        Dim currentFile As String = TempFile(".sdf")
        Try
            ' Passing True as the third argument makes the current data file before Convert runs,
            ' giving the converter an existing file to fill.
            MakePreviousDatabase(previousFile)
            Dim created As New HFDataSetConfiguration(currentFile, False, True, False)

            ' Every ShowProgress message is collected; the converter signals the end of its work
            ' by marking the last one Complete.
            Dim messages As New List(Of ShowProgressArguments)
            Dim converter As New DataConverter()
            AddHandler converter.ShowProgress, Sub(p As ShowProgressArguments) messages.Add(p)
            converter.Convert(previousFile, currentFile)
            Assert.True(messages(messages.Count - 1).Complete)

            ' A second configuration with create False opens the file afresh, so the assertions
            ' read what Convert wrote and not a cached dataset.
            Dim ds As dsHappyFish = New HFDataSetConfiguration(currentFile, False, False, False).HFDataSet
            Assert.Equal(2, ds.feeds.Count)
            Dim feedA As dsHappyFish.feedsRow = ds.feeds.Select("feedid = 11")(0)
            ' The old genre column lands in id3genre, the text ttl '60' becomes the number 60, and
            ' the text pubdate is parsed into a date compared by its UTC day.
            Assert.Equal("Podcast", feedA.id3genre)
            Assert.Equal(60, feedA.ttl)
            Assert.Equal(New Date(2003, 6, 10), feedA.pubdate.ToUniversalTime().Date)
            Assert.Equal(2, ds.items.Select("feedid = 11").Length)
            Assert.Equal("B one", ds.items.Select("feedid = 12")(0)("title"))
            ' The old double 1234.0 comes back as the Long 1234, so the copy changes the length's
            ' type rather than copying the value as it is.
            Assert.Equal(1234L, ds.items.Select("itemid = 101")(0)("enclosurelength"))
        Finally
            SQLiteConnection.ClearAllPools()
            IO.File.Delete(previousFile)
            IO.File.Delete(currentFile)
        End Try
    End Sub

    ''' <summary>
    ''' The converter started as frmMain starts it, by the path the program builds beside itself, from
    ''' another working folder: it reads data\hf.db beside itself and fills hf.sdf in its HOME.
    ''' </summary>
    <Fact>
    Public Sub Converter_StartedAsHappyFishStartsIt_CopiesTheFeeds()
        ' BaseDirectory holds the test assembly and the converter executable, which looks for
        ' data\hf.db beside itself whatever its working folder is.
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Dim home As String = TempFile("")
        Dim currentFile As String = Path.Combine(home, "HappyFish Data", "hf.sdf")
        Directory.CreateDirectory(Path.Combine(folder, "data"))
        MakePreviousDatabase(Path.Combine(folder, "data", "hf.db"))
        ' The target hf.sdf is made under HOME first, so the converter has a current file to fill.
        Dim created As New HFDataSetConfiguration(currentFile, False, True, False)
        ' UseShellExecute False is needed for EnvironmentVariables to take effect; the working
        ' folder is HOME, so a lookup relative to the working folder would miss data\hf.db.
        Dim start As New ProcessStartInfo(Path.Combine(folder, "HappyFish Data Converter SE.exe"), "install") With {.UseShellExecute = False, .WorkingDirectory = home}
        start.EnvironmentVariables("HOME") = home
        Dim converter As Process = Process.Start(start)
        Try
            Dim feeds As New DataTable
            ' The converter runs in its own process, so the test polls every 200 ms for up to 30
            ' seconds until two feeds appear, opening the file through a new pipe each time.
            Dim until As Date = Now.AddSeconds(30)
            Do While feeds.Rows.Count < 2 AndAlso Now < until
                Threading.Thread.Sleep(200)
                feeds = New SqlCeDataPipe("data source=""" & currentFile & """").GetDataSet("SELECT * FROM feeds", "feeds").Tables("feeds")
            Loop
            ' Titles are sorted before the comparison because the test does not check the order
            ' the feeds were copied in.
            Assert.Equal({"Feed A", "Feed B"}, feeds.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("title"))).OrderBy(Function(t) t).ToArray())
        Finally
            converter.Kill()
            ' WaitForExit makes sure the process is gone before the folders it used are deleted.
            converter.WaitForExit()
            SQLiteConnection.ClearAllPools()
            ' The data folder beside the binaries is removed so later runs start without a
            ' previous database.
            Directory.Delete(Path.Combine(folder, "data"), True)
            Directory.Delete(home, True)
        End Try
    End Sub

    <Fact>
    Public Sub Convert_WithoutAPreviousDatabase_SaysSoAndEnds()
        Dim messages As New List(Of ShowProgressArguments)
        Dim converter As New DataConverter()
        AddHandler converter.ShowProgress, Sub(p As ShowProgressArguments) messages.Add(p)
        ' Neither path is ever created, so there is no previous database; the converter must then
        ' send exactly one message, marked Complete, that begins with the text below.
        converter.Convert(TempFile(".db"), TempFile(".sdf"))
        Assert.Single(messages)
        Assert.True(messages(0).Complete)
        Assert.StartsWith("No data from a previous version", messages(0).Message)
    End Sub

End Class
