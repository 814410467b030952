Imports HFInterfaces
Imports HappyFishDataSource

''' <summary>
''' A subscribed feed as the rest of the program sees it: its row in the feeds table, its items
''' (LocalFeedItem objects over the items rows) and, per device, its synchronization profile
''' (feedSynchronizations rows). Setters write the row and save it at once.
''' </summary>
Public Class LocalFeed
    Implements ILocalFeed

    Private _dsHF As dsHappyFish
    Private _taFeeds As dsHappyFishTableAdapters.feedsTableAdapter
    Private _taItems As dsHappyFishTableAdapters.itemsTableAdapter
    Private _taFeedSync As dsHappyFishTableAdapters.feedSynchronizationsTableAdapter
    Private _taItemSyncs As dsHappyFishTableAdapters.itemSynchronizationsTableAdapter
    Private _feedID As Integer
    Private _drwFeed As dsHappyFish.feedsRow
    Private _items() As ILocalFeedItem
    Private _categories() As String
    Private _categoryDomains As Dictionary(Of String, String)

    ''' <summary>
    ''' While a feed check or a subscription is writing the items table (FeedCheckInProgress),
    ''' the items are read at their first use instead of now.
    ''' </summary>
    Public Sub New(ByRef dsHF As dsHappyFish, ByRef taFeeds As dsHappyFishTableAdapters.feedsTableAdapter, ByRef taItems As dsHappyFishTableAdapters.itemsTableAdapter, ByRef taFeedSync As dsHappyFishTableAdapters.feedSynchronizationsTableAdapter, ByRef taItemSyncs As dsHappyFishTableAdapters.itemSynchronizationsTableAdapter, ByVal FeedID As Integer, ByVal FeedCheckInProgress As Boolean)
        _dsHF = dsHF
        _taFeeds = taFeeds
        _taItems = taItems
        _taFeedSync = taFeedSync
        _taItemSyncs = taItemSyncs
        _feedID = FeedID
        _drwFeed = CType(_dsHF.feeds.Select("feedid = '" & FeedID & "'"), dsHappyFish.feedsRow())(0)
        FillCategories()
        If Not FeedCheckInProgress Then LoadItems()
    End Sub

#Region " Items and categories "
    ''' <summary>
    ''' The feed's items, deleted ones included, in itemid order. The same objects are handed out
    ''' until Refresh.
    ''' </summary>
    ReadOnly Property Items() As ILocalFeedItem() Implements ILocalFeed.Items
        Get
            If _items Is Nothing Then LoadItems()
            Return _items
        End Get
    End Property

    ''' <summary>
    ''' Re-reads the feed after a check: items that are still in the table keep their objects,
    ''' bound again to the table's current rows; new rows get new LocalFeedItems and removed ones
    ''' are dropped; the categories are read again.
    ''' </summary>
    Public Sub Refresh() Implements ILocalFeed.Refresh
        _drwFeed = CType(_dsHF.feeds.Select("feedid = '" & _feedID & "'"), dsHappyFish.feedsRow())(0)
        FillCategories()
        LoadItems()
    End Sub

    Private Sub LoadItems()
        Dim known As New Dictionary(Of Integer, ILocalFeedItem)
        If _items IsNot Nothing Then
            For Each lfi As ILocalFeedItem In _items
                known(lfi.ItemID) = lfi
            Next
        End If
        Dim itemRows() As dsHappyFish.itemsRow = CType(_dsHF.items.Select("feedid = '" & _feedID & "'", "itemid ASC"), dsHappyFish.itemsRow())
        Dim items As New List(Of ILocalFeedItem)
        For Each itemRow As dsHappyFish.itemsRow In itemRows
            If known.ContainsKey(itemRow.itemid) Then
                known(itemRow.itemid).Initialize(_dsHF, _taItems, _taItemSyncs, itemRow.itemid)
                items.Add(known(itemRow.itemid))
            Else
                items.Add(New LocalFeedItem(_dsHF, _taItems, _taItemSyncs, itemRow.itemid))
            End If
        Next
        _items = items.ToArray
    End Sub

    Private Sub FillCategories()
        _categories = ReadCategories(_dsHF.feedCategories.Select("feedid = '" & _feedID & "'"), _categoryDomains)
    End Sub

    ''' <summary>
    ''' The categories of feedCategories or itemCategories rows in row order; Domains gets each
    ''' category's domain ("" when it has none; a repeated category keeps its last domain).
    ''' </summary>
    Friend Shared Function ReadCategories(ByVal categoryRows() As DataRow, ByRef Domains As Dictionary(Of String, String)) As String()
        Dim categories As New List(Of String)
        Domains = New Dictionary(Of String, String)
        For Each categoryRow As DataRow In categoryRows
            If Not categoryRow.IsNull("category") Then
                categories.Add(CStr(categoryRow("category")))
                If categoryRow.IsNull("domain") Then
                    Domains(CStr(categoryRow("category"))) = ""
                Else
                    Domains(CStr(categoryRow("category"))) = CStr(categoryRow("domain"))
                End If
            End If
        Next
        Return categories.ToArray
    End Function

    ReadOnly Property Categories() As String() Implements ILocalFeed.Categories
        Get
            Return _categories
        End Get
    End Property

    ''' <summary>Category → domain ("" when the category has none).</summary>
    ReadOnly Property CategoryDomains() As Dictionary(Of String, String) Implements ILocalFeed.CategoryDomains
        Get
            Return _categoryDomains
        End Get
    End Property
#End Region

#Region " Channel properties "
    ReadOnly Property FeedID() As Integer Implements ILocalFeed.FeedID
        Get
            Return _feedID
        End Get
    End Property

    Property Title() As String Implements ILocalFeed.Title
        Get
            Return _drwFeed.title
        End Get
        Set(ByVal value As String)
            _drwFeed.title = value
            UpdateFeed()
        End Set
    End Property

    ReadOnly Property FeedURL() As String Implements ILocalFeed.FeedURL
        Get
            Return _drwFeed.feedURL
        End Get
    End Property

    ReadOnly Property Link() As String Implements ILocalFeed.Link
        Get
            Return _drwFeed.link
        End Get
    End Property

    ReadOnly Property Description() As String Implements ILocalFeed.Description
        Get
            Return _drwFeed.description
        End Get
    End Property

    ReadOnly Property ManagingEditor() As String Implements ILocalFeed.ManagingEditor
        Get
            Return _drwFeed.managingEditor
        End Get
    End Property

    ReadOnly Property WebMaster() As String Implements ILocalFeed.WebMaster
        Get
            Return _drwFeed.webMaster
        End Get
    End Property

    ReadOnly Property PubDate() As Date Implements ILocalFeed.PubDate
        Get
            Return _drwFeed.pubdate
        End Get
    End Property

    ReadOnly Property DateAdded() As Date Implements ILocalFeed.DateAdded
        Get
            Return _drwFeed.dateAdded
        End Get
    End Property

    ReadOnly Property ImageURL() As String Implements ILocalFeed.ImageURL
        Get
            Return _drwFeed.imageurl
        End Get
    End Property

    ReadOnly Property ImageDescription() As String Implements ILocalFeed.ImageDescription
        Get
            Return _drwFeed.imagedescription
        End Get
    End Property

    ReadOnly Property ImageHeight() As Integer Implements ILocalFeed.ImageHeight
        Get
            Return _drwFeed.imageheight
        End Get
    End Property
#End Region

#Region " Download, deletion and tag preferences "
    Property LocalDirectory() As String Implements ILocalFeed.LocalDirectory
        Get
            Return _drwFeed.localDirectory
        End Get
        Set(ByVal value As String)
            _drwFeed.localDirectory = value
            UpdateFeed()
        End Set
    End Property

    Property SkipDownload() As Boolean Implements ILocalFeed.SkipDownload
        Get
            Return _drwFeed.skipDownload <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwFeed.skipDownload = BooleanToBit(value)
            UpdateFeed()
        End Set
    End Property

    Property RenameFilesToMatchItemTitle() As Boolean Implements ILocalFeed.RenameFilesToMatchItemTitle
        Get
            Return _drwFeed.renamefilestomatchitemtitle <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwFeed.renamefilestomatchitemtitle = BooleanToBit(value)
            UpdateFeed()
        End Set
    End Property

    Property ChangeGenre() As Boolean Implements ILocalFeed.ChangeGenre
        Get
            Return _drwFeed.changeid3genre <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwFeed.changeid3genre = BooleanToBit(value)
            UpdateFeed()
        End Set
    End Property

    ''' <summary>The ID3 genre; "!matchFeedTitle!" (any case) stands for the feed's title.</summary>
    Property Genre() As String Implements ILocalFeed.Genre
        Get
            Return _drwFeed.id3genre
        End Get
        Set(ByVal value As String)
            _drwFeed.id3genre = value
            UpdateFeed()
        End Set
    End Property

    Property AutoDeleteType() As IApplicationSettings.AutoDeleteTypes Implements ILocalFeed.AutoDeleteType
        Get
            Return CType(_drwFeed.autodeletetype, IApplicationSettings.AutoDeleteTypes)
        End Get
        Set(ByVal value As IApplicationSettings.AutoDeleteTypes)
            _drwFeed.autodeletetype = value
            UpdateFeed()
        End Set
    End Property

    Property AutodeleteInterval() As IApplicationSettings.AutoDeleteTimeIntervals Implements ILocalFeed.AutodeleteInterval
        Get
            Return CType(_drwFeed.autodeleteinterval, IApplicationSettings.AutoDeleteTimeIntervals)
        End Get
        Set(ByVal value As IApplicationSettings.AutoDeleteTimeIntervals)
            _drwFeed.autodeleteinterval = value
            UpdateFeed()
        End Set
    End Property

    Property AutodeleteIntervalCount() As Integer Implements ILocalFeed.AutodeleteIntervalCount
        Get
            Return _drwFeed.autodeleteintervalcount
        End Get
        Set(ByVal value As Integer)
            _drwFeed.autodeleteintervalcount = value
            UpdateFeed()
        End Set
    End Property

    Property KeepCount() As Integer Implements ILocalFeed.KeepCount
        Get
            Return _drwFeed.keepcount
        End Get
        Set(ByVal value As Integer)
            _drwFeed.keepcount = value
            UpdateFeed()
        End Set
    End Property

    Property RetainEnclosures() As Boolean Implements ILocalFeed.RetainEnclosures
        Get
            Return _drwFeed.retainenclosures <> 0
        End Get
        Set(ByVal value As Boolean)
            _drwFeed.retainenclosures = BooleanToBit(value)
            UpdateFeed()
        End Set
    End Property

    Property LastPruned() As Date Implements ILocalFeed.LastPruned
        Get
            Return _drwFeed.lastpruned
        End Get
        Set(ByVal value As Date)
            _drwFeed.lastpruned = value
            UpdateFeed()
        End Set
    End Property
#End Region

#Region " Schedule "
    Property ScheduleType() As IApplicationSettings.ScheduleTypes Implements ILocalFeed.ScheduleType
        Get
            Return CType(_drwFeed.scheduleType, IApplicationSettings.ScheduleTypes)
        End Get
        Set(ByVal value As IApplicationSettings.ScheduleTypes)
            _drwFeed.scheduleType = value
            UpdateFeed()
        End Set
    End Property

    ''' <summary>Minutes, hours or days; for a weekly schedule the day of the week.</summary>
    Property CheckIntervalUnit() As IApplicationSettings.CheckIntervalUnits Implements ILocalFeed.CheckIntervalUnit
        Get
            Return CType(_drwFeed.checkintervalunit, IApplicationSettings.CheckIntervalUnits)
        End Get
        Set(ByVal value As IApplicationSettings.CheckIntervalUnits)
            _drwFeed.checkintervalunit = value
            UpdateFeed()
        End Set
    End Property

    Property CheckIntervalCount() As Integer Implements ILocalFeed.CheckIntervalCount
        Get
            Return _drwFeed.checkintervalcount
        End Get
        Set(ByVal value As Integer)
            _drwFeed.checkintervalcount = value
            UpdateFeed()
        End Set
    End Property

    ''' <summary>Time of day of the schedule's first check, stored as ticks.</summary>
    Property CheckStartTime() As TimeSpan Implements ILocalFeed.CheckStartTime
        Get
            Return New TimeSpan(_drwFeed.checkstarttime)
        End Get
        Set(ByVal value As TimeSpan)
            _drwFeed.checkstarttime = value.Ticks
            UpdateFeed()
        End Set
    End Property

    ''' <summary>When the feed is due; a feed that never had one is due at once.</summary>
    ReadOnly Property NextCheck() As Date Implements ILocalFeed.NextCheck
        Get
            If _drwFeed.IschecknextNull Then Return Date.MinValue
            Return _drwFeed.checknext
        End Get
    End Property

    ''' <summary>Sets the next check from the feed's own (custom) schedule.</summary>
    Public Sub SetNextCheckTime(ByVal ScheduleChanged As Boolean) Implements ILocalFeed.SetNextCheckTime
        SetNextCheckTime(CheckIntervalUnit, CheckIntervalCount, CheckStartTime, ScheduleChanged)
    End Sub

    ''' <summary>
    ''' Sets the next check to the first time after now on the given schedule. When the schedule
    ''' has just been chosen or changed (ScheduleChanged) its times are counted from StartTime
    ''' today; otherwise, for a feed that has come due, they go on from the check it was due at,
    ''' so the checks keep their rhythm.
    ''' </summary>
    Public Sub SetNextCheckTime(ByVal Unit As IApplicationSettings.CheckIntervalUnits, ByVal Count As Integer, ByVal StartTime As TimeSpan, ByVal ScheduleChanged As Boolean) Implements ILocalFeed.SetNextCheckTime
        Dim anchor As Date = Now.Date.Add(StartTime)
        If Not ScheduleChanged AndAlso Not _drwFeed.IschecknextNull Then anchor = _drwFeed.checknext
        _drwFeed.checknext = NextCheckTime(Unit, Count, StartTime, anchor)
        UpdateFeed()
    End Sub

    ''' <summary>
    ''' The first check after now of a schedule. Minutes, hours, days and weeks: Anchor plus or
    ''' minus whole intervals of Count units; every 6 hours anchored at 02:00 gives 02:00, 08:00,
    ''' 14:00 and 20:00, so at 09:30 the answer is 14:00 today. A day of the week (Sun to Sat):
    ''' the next such day at StartTime, today included if StartTime is still ahead.
    ''' </summary>
    Friend Shared Function NextCheckTime(ByVal Unit As IApplicationSettings.CheckIntervalUnits, ByVal Count As Integer, ByVal StartTime As TimeSpan, ByVal Anchor As Date) As Date
        Dim rightNow As Date = Now
        Dim interval As TimeSpan
        ' A count below 1 would never move the check on.
        If Count < 1 Then Count = 1
        Select Case Unit
            Case IApplicationSettings.CheckIntervalUnits.Minutes
                interval = TimeSpan.FromMinutes(Count)
            Case IApplicationSettings.CheckIntervalUnits.Hours
                interval = TimeSpan.FromHours(Count)
            Case IApplicationSettings.CheckIntervalUnits.Days
                interval = TimeSpan.FromDays(Count)
            Case IApplicationSettings.CheckIntervalUnits.Weeks
                interval = TimeSpan.FromDays(7 * Count)
            Case Else
                Dim nextDay As Date = rightNow.Date.Add(StartTime)
                Do While nextDay.DayOfWeek <> CType(Unit - IApplicationSettings.CheckIntervalUnits.Sun, DayOfWeek) OrElse nextDay <= rightNow
                    nextDay = nextDay.AddDays(1)
                Loop
                Return nextDay
        End Select
        Dim steps As Long = CLng(Math.Floor((rightNow - Anchor).Ticks / interval.Ticks)) + 1
        Return Anchor.AddTicks(steps * interval.Ticks)
    End Function
#End Region

#Region " Synchronization profiles "
    Private Function GetFeedSyncRow(ByVal DeviceID As Integer) As dsHappyFish.feedSynchronizationsRow
        Dim rows() As dsHappyFish.feedSynchronizationsRow = CType(_dsHF.feedSynchronizations.Select("feedid = '" & _feedID & "' AND deviceid = '" & DeviceID & "'"), dsHappyFish.feedSynchronizationsRow())
        If rows.Length > 0 Then Return rows(0)
        Return Nothing
    End Function

    ''' <summary>
    ''' Gives the feed's row for the device, adding one (profile No, default count) when there is
    ''' none; the table is filled again after the insert so the row carries the database's id.
    ''' </summary>
    Private Function GetOrAddFeedSyncRow(ByVal DeviceID As Integer) As dsHappyFish.feedSynchronizationsRow
        Dim row As dsHappyFish.feedSynchronizationsRow = GetFeedSyncRow(DeviceID)
        If row Is Nothing Then
            row = _dsHF.feedSynchronizations.NewfeedSynchronizationsRow
            row.feedid = _feedID
            row.deviceid = DeviceID
            row.syncProfileType = ILocalFeed.SyncProfileTypes.No
            row.recentCount = -1
            row.dosync = 0
            row.syncdone = 0
            _dsHF.feedSynchronizations.AddfeedSynchronizationsRow(row)
            _taFeedSync.Update(_dsHF.feedSynchronizations)
            _taFeedSync.Fill(_dsHF.feedSynchronizations)
            row = GetFeedSyncRow(DeviceID)
        End If
        Return row
    End Function

    ''' <summary>What goes to the device; No when the feed has no profile for it.</summary>
    Property SyncProfileType(ByVal DeviceID As Integer) As ILocalFeed.SyncProfileTypes Implements ILocalFeed.SyncProfileType
        Get
            Dim row As dsHappyFish.feedSynchronizationsRow = GetFeedSyncRow(DeviceID)
            If row Is Nothing OrElse row.IssyncProfileTypeNull Then Return ILocalFeed.SyncProfileTypes.No
            Return CType(row.syncProfileType, ILocalFeed.SyncProfileTypes)
        End Get
        Set(ByVal value As ILocalFeed.SyncProfileTypes)
            GetOrAddFeedSyncRow(DeviceID).syncProfileType = value
            _taFeedSync.Update(_dsHF.feedSynchronizations)
        End Set
    End Property

    ''' <summary>How many recent items go to the device; -1 means the default count.</summary>
    Property SyncRecentCount(ByVal DeviceID As Integer) As Integer Implements ILocalFeed.SyncRecentCount
        Get
            Dim row As dsHappyFish.feedSynchronizationsRow = GetFeedSyncRow(DeviceID)
            If row Is Nothing OrElse row.IsrecentCountNull Then Return -1
            Return row.recentCount
        End Get
        Set(ByVal value As Integer)
            GetOrAddFeedSyncRow(DeviceID).recentCount = value
            _taFeedSync.Update(_dsHF.feedSynchronizations)
        End Set
    End Property

    ''' <summary>
    ''' Forgets which of the feed's items are on the device (after the device was wiped), so the
    ''' next synchronization puts them there again. The profile and the items picked by hand stay.
    ''' </summary>
    Public Sub ResetDeviceProfile(ByVal DeviceID As Integer) Implements ILocalFeed.ResetDeviceProfile
        For Each itemRow As dsHappyFish.itemsRow In _dsHF.items.Select("feedid = '" & _feedID & "'")
            For Each syncRow As dsHappyFish.itemSynchronizationsRow In _dsHF.itemSynchronizations.Select("deviceid = '" & DeviceID & "' AND itemid = '" & itemRow.itemid & "'")
                syncRow.syncdone = 0
            Next
        Next
        _taItemSyncs.Update(_dsHF.itemSynchronizations)
    End Sub
#End Region

    Private Function BooleanToBit(ByVal value As Boolean) As Integer
        If value Then Return 1
        Return 0
    End Function

    Private Sub UpdateFeed()
        Try
            _taFeeds.Update(_dsHF.feeds)
        Catch ex As Exception
            Console.WriteLine("LOCAL FEED UPDATE FAILED")
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
End Class
