Imports HFInterfaces
Imports HappyFishDataSource

''' <summary>
''' The program's settings over the one row of the applicationSettings table. Every setter
''' writes the row and saves it through the table adapter at once.
''' </summary>
Public Class ApplicationSettings
    Implements IApplicationSettings

    ''' <summary>
    ''' This is the dataset that holds the applicationSettings table, and UpdateSettings hands the
    ''' whole table to the adapter.
    ''' </summary>
    Private _dsHF As dsHappyFish
    Private _taAppSettings As dsHappyFishTableAdapters.applicationSettingsTableAdapter
    ''' <summary>
    ''' Row 0 of the table is taken once in New; every getter reads it and every setter changes it
    ''' before saving.
    ''' </summary>
    Private _drwSettings As dsHappyFish.applicationSettingsRow

    ''' <summary>
    ''' The table must already be filled, because with no rows applicationSettings(0) throws and no
    ''' settings object is made. The ByRef parameters are only read, so the caller's variables are
    ''' left unchanged.
    ''' </summary>
    Public Sub New(ByRef dsHappyFish As dsHappyFish, ByRef applicationSettingsTableAdapter As dsHappyFishTableAdapters.applicationSettingsTableAdapter)
        _dsHF = dsHappyFish
        _taAppSettings = applicationSettingsTableAdapter
        _drwSettings = _dsHF.applicationSettings(0)
    End Sub

    ''' <summary>Identifies this installation; written to the devices it tags.</summary>
    ReadOnly Property InstallationID() As String Implements IApplicationSettings.InstallationID
        Get
            ' There is no setter, so this class never changes the ID.
            Return _drwSettings.installationID
        End Get
    End Property

    ''' <summary>Recent items a device gets from a feed that follows the default count.</summary>
    Property DefaultSyncItemCount() As Integer Implements IApplicationSettings.DefaultSyncItemCount
        Get
            ' The value is returned as stored, with no range check.
            Return _drwSettings.defaultSyncItemCount
        End Get
        Set(ByVal value As Integer)
            ' The row is changed first and then saved at once by UpdateSettings; every setter in
            ' this class follows the same two steps.
            _drwSettings.defaultSyncItemCount = value
            UpdateSettings()
        End Set
    End Property

    ''' <summary>Synchronize waiting devices when new downloads arrive.</summary>
    Property SyncIfNewMaterial() As Boolean Implements IApplicationSettings.SyncIfNewMaterial
        Get
            ' Flags are stored as integers and any nonzero value reads as True, so a stored 2
            ' reads True and is written back as 1 the next time it is set.
            Return _drwSettings.syncIfNewMaterial <> 0
        End Get
        Set(ByVal value As Boolean)
            ' This writes only 1 or 0, whatever the previous stored value was.
            _drwSettings.syncIfNewMaterial = If(value, 1, 0)
            UpdateSettings()
        End Set
    End Property

    Property DevicePollAtStartup() As Boolean Implements IApplicationSettings.DevicePollAtStartup
        Get
            Return _drwSettings.devicePollAtStartup <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwSettings.devicePollAtStartup = If(value, 1, 0)
            UpdateSettings()
        End Set
    End Property

    Property ShowUnreadOnly() As Boolean Implements IApplicationSettings.ShowUnreadOnly
        Get
            Return _drwSettings.showUnreadOnly <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwSettings.showUnreadOnly = If(value, 1, 0)
            UpdateSettings()
        End Set
    End Property

    Property WindowWidth() As Integer Implements IApplicationSettings.WindowWidth
        Get
            Return _drwSettings.winWidth
        End Get
        Set(ByVal value As Integer)
            ' Window size and position are stored as given, with no check against the screen or a
            ' minimum size.
            _drwSettings.winWidth = value
            UpdateSettings()
        End Set
    End Property

    Property WindowHeight() As Integer Implements IApplicationSettings.WindowHeight
        Get
            Return _drwSettings.winHeight
        End Get
        Set(ByVal value As Integer)
            _drwSettings.winHeight = value
            UpdateSettings()
        End Set
    End Property

    Property LocationX() As Integer Implements IApplicationSettings.LocationX
        Get
            Return _drwSettings.locationX
        End Get
        Set(ByVal value As Integer)
            _drwSettings.locationX = value
            UpdateSettings()
        End Set
    End Property

    Property LocationY() As Integer Implements IApplicationSettings.LocationY
        Get
            Return _drwSettings.locationY
        End Get
        Set(ByVal value As Integer)
            _drwSettings.locationY = value
            UpdateSettings()
        End Set
    End Property

    Property BrowserHomePageOption() As IApplicationSettings.BrowserHomepageOptions Implements IApplicationSettings.BrowserHomePageOption
        Get
            ' The column's number is cast without a check, so a value with no enum name comes back
            ' as that bare number, for example 5, rather than failing.
            Return CType(_drwSettings.browserHomePageOption, IApplicationSettings.BrowserHomepageOptions)
        End Get
        Set(ByVal value As IApplicationSettings.BrowserHomepageOptions)
            ' The enum's integer goes into the column, so Default and MicrosoftDefault both store
            ' 0.
            _drwSettings.browserHomePageOption = value
            UpdateSettings()
        End Set
    End Property

    Property CustomHomePage() As String Implements IApplicationSettings.CustomHomePage
        Get
            Return _drwSettings.customHomePage
        End Get
        Set(ByVal value As String)
            _drwSettings.customHomePage = value
            UpdateSettings()
        End Set
    End Property

    Property ShowItemType() As IApplicationSettings.ItemTypes Implements IApplicationSettings.ShowItemType
        Get
            ' Every value of ItemTypes carries two names, so a stored 1 compares equal to both
            ' DownloadedEnclosures and ItemsWithoutEnclosures.
            Return CType(_drwSettings.showItemType, IApplicationSettings.ItemTypes)
        End Get
        Set(ByVal value As IApplicationSettings.ItemTypes)
            _drwSettings.showItemType = value
            UpdateSettings()
        End Set
    End Property

    Property ShowFeedDetails() As IApplicationSettings.FeedAndItemBrowsingOptions Implements IApplicationSettings.ShowFeedDetails
        Get
            Return CType(_drwSettings.showFeedDetails, IApplicationSettings.FeedAndItemBrowsingOptions)
        End Get
        Set(ByVal value As IApplicationSettings.FeedAndItemBrowsingOptions)
            _drwSettings.showFeedDetails = value
            UpdateSettings()
        End Set
    End Property

    Property ShowItemDetails() As IApplicationSettings.FeedAndItemBrowsingOptions Implements IApplicationSettings.ShowItemDetails
        Get
            Return CType(_drwSettings.showItemDetails, IApplicationSettings.FeedAndItemBrowsingOptions)
        End Get
        Set(ByVal value As IApplicationSettings.FeedAndItemBrowsingOptions)
            _drwSettings.showItemDetails = value
            UpdateSettings()
        End Set
    End Property

    Property OperatingMode() As IApplicationSettings.OperatingModes Implements IApplicationSettings.OperatingMode
        Get
            ' Only ARCHIVER has a name, so the normal mode reads back as a bare 0.
            Return CType(_drwSettings.operatingMode, IApplicationSettings.OperatingModes)
        End Get
        Set(ByVal value As IApplicationSettings.OperatingModes)
            _drwSettings.operatingMode = value
            UpdateSettings()
        End Set
    End Property

    Property SuppressFeedCheckResultNotification() As Boolean Implements IApplicationSettings.SuppressFeedCheckResultNotification
        Get
            Return _drwSettings.suppressFeedCheckResult <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwSettings.suppressFeedCheckResult = If(value, 1, 0)
            UpdateSettings()
        End Set
    End Property

    Property MaxSimultaneousDownloads() As Integer Implements IApplicationSettings.MaxSimultaneousDownloads
        Get
            Return _drwSettings.maxSimultaneousDownloads
        End Get
        Set(ByVal value As Integer)
            _drwSettings.maxSimultaneousDownloads = value
            UpdateSettings()
        End Set
    End Property

    ''' <summary>Seconds.</summary>
    Property DownloadTimeout() As Integer Implements IApplicationSettings.DownloadTimeout
        Get
            Return _drwSettings.downloadTimeout
        End Get
        Set(ByVal value As Integer)
            _drwSettings.downloadTimeout = value
            UpdateSettings()
        End Set
    End Property

    ''' <summary>Unit of the global schedule (a day of the week for a weekly one).</summary>
    Property CheckIntervalUnit() As IApplicationSettings.CheckIntervalUnits Implements IApplicationSettings.CheckIntervalUnit
        Get
            ' The unit can be 0 to 3, from minutes to weeks, or 4 to 10, Sun to Sat, for a weekly
            ' schedule on that day.
            Return CType(_drwSettings.checkIntervalUnit, IApplicationSettings.CheckIntervalUnits)
        End Get
        Set(ByVal value As IApplicationSettings.CheckIntervalUnits)
            _drwSettings.checkIntervalUnit = value
            UpdateSettings()
        End Set
    End Property

    Property CheckIntervalCount() As Integer Implements IApplicationSettings.CheckIntervalCount
        Get
            Return _drwSettings.checkIntervalCount
        End Get
        Set(ByVal value As Integer)
            _drwSettings.checkIntervalCount = value
            UpdateSettings()
        End Set
    End Property

    ''' <summary>Time of day of the global schedule's first check, stored as ticks.</summary>
    Property CheckStartTime() As TimeSpan Implements IApplicationSettings.CheckStartTime
        Get
            ' The column holds TimeSpan ticks; 07:30 is stored as 270,000,000,000 (7.5 hours of
            ' 36,000,000,000 ticks each) and rebuilt from that number here.
            Return New TimeSpan(_drwSettings.checkStartTime)
        End Get
        Set(ByVal value As TimeSpan)
            ' Ticks keep the full time of day, seconds included, in one integer column.
            _drwSettings.checkStartTime = value.Ticks
            UpdateSettings()
        End Set
    End Property

    Property DefaultSavePath() As String Implements IApplicationSettings.DefaultSavePath
        Get
            Return _drwSettings.defaultSavePath
        End Get
        Set(ByVal value As String)
            _drwSettings.defaultSavePath = value
            UpdateSettings()
        End Set
    End Property

    ''' <summary>Each new feed gets its own folder under DefaultSavePath.</summary>
    Property MakeSubDirs() As Boolean Implements IApplicationSettings.MakeSubDirs
        Get
            ' A nonzero flag reads as True, as with the other flags.
            Return _drwSettings.makeSubDirs <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwSettings.makeSubDirs = If(value, 1, 0)
            UpdateSettings()
        End Set
    End Property

    ''' <summary>
    ''' The next check of the global schedule (CheckIntervalUnit, CheckIntervalCount and
    ''' CheckStartTime counted from today), for a feed being added with the global schedule.
    ''' </summary>
    Function BootstrapNewGlobalCheckTime() As Date Implements IApplicationSettings.BootstrapNewGlobalCheckTime
        ' This passes the global unit, count and start time, with today's date at the start time
        ' as the base; a start time of 06:00 gives today at 06:00. Each property is read from the
        ' row at call time, so values saved just before are the ones used.
        Return LocalFeed.NextCheckTime(CheckIntervalUnit, CheckIntervalCount, CheckStartTime, Now.Date.Add(CheckStartTime))
    End Function

    ''' <summary>
    ''' This saves every pending change of the table through the adapter, and it runs after each
    ''' single field change.
    ''' </summary>
    Private Sub UpdateSettings()
        ' A failed update is printed to the console and swallowed, so setters never throw for it.
        ' The row keeps the new value in memory, and its change stays pending for the next Update.
        Try
            _taAppSettings.Update(_dsHF.applicationSettings)
        Catch ex As Exception
            Console.WriteLine("APPLICATION SETTINGS UPDATE FAILED")
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
End Class
