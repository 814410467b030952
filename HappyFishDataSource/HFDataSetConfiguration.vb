''' <summary>
''' Loads the whole application database into a dsHappyFish dataset through one table adapter per
''' table, and can create or upgrade the database file underneath. The constructor builds every
''' adapter, records the data file path in settings and, when asked, writes a fresh database from an
''' embedded SQL script. Each read of HFDataSet creates a new dataset and fills all tables in turn.
''' If a fill fails because a column is missing, the database is backed up and altered in place, and
''' the fill restarts on the same dataset. The object must be constructed before HFDataSet is read,
''' since the fills use the adapters made there.
''' </summary>
Public Class HFDataSetConfiguration
    Public WithEvents taFeedCats As dsHappyFishTableAdapters.feedcategoriesTableAdapter

    Public WithEvents taFeedSync As dsHappyFishTableAdapters.feedsynchronizationsTableAdapter

    Public WithEvents taItemCats As dsHappyFishTableAdapters.itemcategoriesTableAdapter

    Public WithEvents taItemSyncs As dsHappyFishTableAdapters.itemsynchronizationsTableAdapter

    Public WithEvents taAppSettings As dsHappyFishTableAdapters.applicationsettingsTableAdapter

    Public WithEvents taDevices As dsHappyFishTableAdapters.devicesTableAdapter

    Public WithEvents taFeedGroupMembership As dsHappyFishTableAdapters.feedgroupmembershipTableAdapter

    Public WithEvents taFeedGroups As dsHappyFishTableAdapters.feedgroupsTableAdapter

    Public WithEvents taFeeds As dsHappyFishTableAdapters.feedsTableAdapter

    Public WithEvents taItems As dsHappyFishTableAdapters.itemsTableAdapter

    Public WithEvents taFeedGroupMembers As dsHappyFishTableAdapters.feedgroupmembersTableAdapter

    Public WithEvents taUngroupedFeeds As dsHappyFishTableAdapters.ungroupedfeedsTableAdapter

    Public WithEvents taSearches As dsHappyFishTableAdapters.searchesTableAdapter

    Public WithEvents taSearchRules As dsHappyFishTableAdapters.searchRulesTableAdapter

    Public WithEvents taFeedGroupSearchMembers As dsHappyFishTableAdapters.feedGroupSearchMembersTableAdapter

    Public WithEvents taUngroupedSearches As dsHappyFishTableAdapters.ungroupedSearchesTableAdapter

    ''' <summary>
    ''' Holds the dataset being filled, so that FillDS, and UpgradeDatabase when it restarts FillDS,
    ''' work on the one instance HFDataSet returns. It is replaced on each read.
    ''' </summary>
    Private _dsHF As dsHappyFish

    Public ReadOnly Property HFDataSet() As dsHappyFish

        Get
            ' A new dataset per read gives each caller a separate snapshot from the database.
            ' Changes made in an earlier returned dataset are not in the new one.
            _dsHF = New dsHappyFish()

            FillDS()
            Return _dsHF

        End Get

    End Property

    ''' <summary>
    ''' dataFilePath is the path of the data file. With CreateDatabase a fresh database is made there
    ''' first (an existing file at the path is replaced). The second and fourth arguments are
    ''' passed as False by every caller and change nothing: no code tells what True would select.
    ''' </summary>
    Public Sub New(ByVal dataFilePath As String, ByVal secondOption As Boolean, ByVal CreateDatabase As Boolean, ByVal fourthOption As Boolean)
        taFeedCats = New dsHappyFishTableAdapters.feedcategoriesTableAdapter()
        taFeedSync = New dsHappyFishTableAdapters.feedsynchronizationsTableAdapter()
        taItemCats = New dsHappyFishTableAdapters.itemcategoriesTableAdapter()
        taItemSyncs = New dsHappyFishTableAdapters.itemsynchronizationsTableAdapter()
        taAppSettings = New dsHappyFishTableAdapters.applicationsettingsTableAdapter()
        taDevices = New dsHappyFishTableAdapters.devicesTableAdapter()
        taFeedGroupMembership = New dsHappyFishTableAdapters.feedgroupmembershipTableAdapter()
        taFeedGroups = New dsHappyFishTableAdapters.feedgroupsTableAdapter()
        taFeeds = New dsHappyFishTableAdapters.feedsTableAdapter()
        taItems = New dsHappyFishTableAdapters.itemsTableAdapter()
        taFeedGroupMembers = New dsHappyFishTableAdapters.feedgroupmembersTableAdapter()
        taUngroupedFeeds = New dsHappyFishTableAdapters.ungroupedfeedsTableAdapter()
        taSearches = New dsHappyFishTableAdapters.searchesTableAdapter()
        taSearchRules = New dsHappyFishTableAdapters.searchRulesTableAdapter()
        taFeedGroupSearchMembers = New dsHappyFishTableAdapters.feedGroupSearchMembersTableAdapter()
        taUngroupedSearches = New dsHappyFishTableAdapters.ungroupedSearchesTableAdapter()

        ' The path is stored in settings before CreateNewDatabase runs. CreateNewDatabase opens
        ' its connection from My.Settings.hfConnStr, not from dataFilePath.
        My.Settings.altHFConnStrPath = dataFilePath
        If CreateDatabase Then
            CreateNewDatabase(dataFilePath)
        End If

    End Sub

    ''' <summary>
    ''' Makes an empty database at dbPath with every table of dsHappyFish and the one
    ''' applicationSettings row, from the script dsHappyFish.sql built into this library.
    ''' </summary>
    Private Sub CreateNewDatabase(ByVal dbPath As String)
        ' For a bare file name such as "hf.db", GetDirectoryName gives an empty string. No folder
        ' is then created, and that empty value is also what @defaultSavePath receives.
        Dim folder As String = IO.Path.GetDirectoryName(dbPath)
        If folder <> "" Then
            IO.Directory.CreateDirectory(folder)
        End If
        ' Removing an old file first lets the script run against an empty database rather than on
        ' top of old tables.
        If IO.File.Exists(dbPath) Then
            IO.File.Delete(dbPath)
        End If
        Dim script As String
        Using reader As New IO.StreamReader(GetType(HFDataSetConfiguration).Assembly.GetManifestResourceStream("HappyFishDataSource.dsHappyFish.sql"))
            script = reader.ReadToEnd()
        End Using
        Using connection As New System.Data.SQLite.SQLiteConnection(My.Settings.hfConnStr)
            connection.Open()
            Using cmd As System.Data.SQLite.SQLiteCommand = connection.CreateCommand()
                cmd.CommandText = script
                ' Each new database gets its own random installation ID. The script reads these
                ' two parameters in a single ExecuteNonQuery that runs all of its statements.
                cmd.Parameters.AddWithValue("@installationID", Guid.NewGuid().ToString())
                cmd.Parameters.AddWithValue("@defaultSavePath", folder)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Sub FillDS()

        Try
            ' Constraints are turned off so the tables can be filled in this fixed order, with
            ' child rows arriving before their parent rows, without key or relation checks failing
            ' mid-load.
            _dsHF.EnforceConstraints = False
            taAppSettings.Fill(_dsHF.applicationsettings)
            taFeeds.Fill(_dsHF.feeds)
            taFeedCats.Fill(_dsHF.feedcategories)
            taFeedGroups.Fill(_dsHF.feedgroups)
            taFeedGroupMembership.Fill(_dsHF.feedgroupmembership)
            taFeedSync.Fill(_dsHF.feedsynchronizations)
            taItems.Fill(_dsHF.items)
            taItemCats.Fill(_dsHF.itemcategories)
            taItemSyncs.Fill(_dsHF.itemsynchronizations)
            taFeedGroupMembers.Fill(_dsHF.feedgroupmembers)
            taUngroupedFeeds.Fill(_dsHF.ungroupedfeeds)
            taDevices.Fill(_dsHF.devices)
            taSearches.Fill(_dsHF.searches)
            taSearchRules.Fill(_dsHF.searchRules)
            taFeedGroupSearchMembers.Fill(_dsHF.feedGroupSearchMembers)
            taUngroupedSearches.Fill(_dsHF.ungroupedSearches)
        Catch ex As Exception
            ' Only a missing-column error starts the upgrade. Any other error goes to the caller.
            If ex.Message.Contains("no such column") Then
                UpgradeDatabase()
            Else
                Throw
            End If
        End Try

    End Sub

    Private Sub UpgradeDatabase()
        Try
            Dim cmd As System.Data.SQLite.SQLiteCommand
            Dim connection As System.Data.SQLite.SQLiteConnection

            ' The file path is cut out of the connection string, so data source="C:\HF\hf.db"
            ' becomes C:\HF\hf.db. Replace is case-sensitive, so a string beginning "Data Source="
            ' would keep that text.
            Dim dbFile As String = My.Settings.hfConnStr.Replace("data source=", "").Replace(Chr(34), "")
            Dim fileInfo As New IO.FileInfo(dbFile)
            ' The backup is made before any change. With overwrite set to False, an existing "hf
            ' backup.db" stops the upgrade with an exception before the database is touched.
            fileInfo.CopyTo(fileInfo.DirectoryName & "\hf backup.db", False)
            connection = New System.Data.SQLite.SQLiteConnection("Data Source=" & dbFile)

            cmd = connection.CreateCommand()

            ' Existing settings rows get defaultSyncItemCount set to 5. The devices,
            ' feedsynchronizations and itemsynchronizations tables are dropped and recreated with
            ' new columns, so their old rows remain only in the backup.
            cmd.CommandText = _
                "ALTER TABLE applicationsettings ADD COLUMN defaultSyncItemCount integer; " & _
                "UPDATE applicationsettings SET defaultSyncItemCount = '5'; " & _
                "DROP TABLE devices; " & _
                "DROP TABLE feedsynchronizations; " & _
                "DROP TABLE itemsynchronizations; " & _
                "CREATE TABLE devices(deviceid integer primary key, devicetype integer, devicetag varchar(50), name varchar(50), autosync integer, syncdir varchar(2048), devicespecificsettings varchar(50)); " & _
                "CREATE TABLE feedsynchronizations(" & vbTab & "feedsyncid integer primary key, feedid integer, deviceid integer, syncProfileType integer, recentCount integer, dosync integer, syncdone integer); " & _
                "CREATE TABLE itemsynchronizations(" & vbTab & "itemsyncid integer primary key, itemid integer, deviceid integer, dosync integer, syncdone integer);"

            connection.Open()
            ' All the statements go in one call and run in sequence. A failure partway through
            ' leaves the earlier statements applied, with the backup as the only copy of the prior
            ' state.
            cmd.ExecuteNonQuery()

            connection.Close()
            cmd.Dispose()
            connection.Dispose()

            MsgBox("HappyFish has modified your database to work with the new features in this version." & _
                        vbNewLine & "A backup copy of your database was created before changes were made.  The backup is at:" & vbNewLine & _
                        fileInfo.DirectoryName & "\hf backup.db", MsgBoxStyle.OkOnly, "Database Upgrade Complete")
            ' The fill restarts on the same _dsHF, so tables that were filled before the error are
            ' filled again.
            FillDS()
        Catch ex As Exception
            ' A failed upgrade goes to the caller, as any other failed fill does.
            Console.WriteLine(ex.ToString)
            Throw
        End Try
    End Sub
End Class
