''' <summary>
''' A subscribed feed, over its row in the feeds table, its items and its synchronization
''' profiles (feedSynchronizations, one row per device).
''' </summary>
Public Interface ILocalFeed
    ''' <summary>
    ''' Stored in feedSynchronizations.syncProfileType: 0 nothing goes to the device, 1 every
    ''' downloaded item, 2 the most recent items (SyncRecentCount of them), 3 the items picked by
    ''' hand (DoSync). Each plug-in names them its own way.
    ''' </summary>
    Enum SyncProfileTypes
        No = 0
        Ignore = 0
        NoSync = 0
        All = 1
        SyncNewest = 1
        MostRecent = 2
        SyncRecent = 2
        Custom = 3
        Manual = 3
        SyncAll = 3
    End Enum

    ReadOnly Property Items() As ILocalFeedItem()
    ReadOnly Property FeedID() As Integer
    Property Title() As String
    Property Genre() As String
    Property SyncProfileType(ByVal DeviceID As Integer) As SyncProfileTypes
    Property SyncRecentCount(ByVal DeviceID As Integer) As Integer
    Sub ResetDeviceProfile(ByVal DeviceID As Integer)
    Property LocalDirectory() As String
    Property KeepCount() As Integer
    Property RetainEnclosures() As Boolean
    Property SkipDownload() As Boolean
    Property ChangeGenre() As Boolean
    Property RenameFilesToMatchItemTitle() As Boolean
    Property AutoDeleteType() As IApplicationSettings.AutoDeleteTypes
    Property AutodeleteInterval() As IApplicationSettings.AutoDeleteTimeIntervals
    Property AutodeleteIntervalCount() As Integer
    Property ScheduleType() As IApplicationSettings.ScheduleTypes
    Property CheckIntervalUnit() As IApplicationSettings.CheckIntervalUnits
    Property CheckIntervalCount() As Integer
    Property CheckStartTime() As TimeSpan
    Property LastPruned() As Date
    ReadOnly Property NextCheck() As Date
    ReadOnly Property DateAdded() As Date
    ReadOnly Property PubDate() As Date
    ReadOnly Property Link() As String
    ReadOnly Property Description() As String
    ReadOnly Property FeedURL() As String
    ReadOnly Property ImageURL() As String
    ReadOnly Property ImageDescription() As String
    ReadOnly Property ImageHeight() As Integer
    ReadOnly Property Categories() As String()
    ReadOnly Property CategoryDomains() As Dictionary(Of String, String)
    ReadOnly Property ManagingEditor() As String
    ReadOnly Property WebMaster() As String
    Sub SetNextCheckTime(ByVal ScheduleChanged As Boolean)
    Sub SetNextCheckTime(ByVal Unit As IApplicationSettings.CheckIntervalUnits, ByVal Count As Integer, ByVal StartTime As TimeSpan, ByVal ScheduleChanged As Boolean)
    Sub Refresh()
End Interface
