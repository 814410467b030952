''' <summary>
''' The program's settings, over the one row of the applicationSettings table, and the
''' enums of the values stored in it and in the feeds table.
''' </summary>
Public Interface IApplicationSettings
    ''' <summary>0: the browser's own home page (both names); any other value: CustomHomePage.</summary>
    Enum BrowserHomepageOptions
        [Default] = 0
        MicrosoftDefault = 0
    End Enum

    ''' <summary>My.Settings.proxyOption: 2 is the custom proxy (proxyURL), as Feed reads it.</summary>
    Enum ProxyOptions
        CustomProxy = 2
    End Enum

    ''' <summary>0 is the normal mode; the archiver never downloads enclosures.</summary>
    Enum OperatingModes
        ARCHIVER = 1
    End Enum

    ''' <summary>Which items the item list shows; the View menu and the list name them differently. The list
    ''' shows items without an enclosure under DownloadedEnclosures and items with one under
    ''' Items_NoEnclosure_Or_NotYetDownloaded, so each equals the menu's name for what it shows.</summary>
    Enum ItemTypes
        All = 0
        AllItems = 0
        DownloadedEnclosures = 1
        ItemsWithoutEnclosures = 1
        Items_NoEnclosure_Or_NotYetDownloaded = 2
        ItemsWithEnclosures = 2
    End Enum

    ''' <summary>feeds.autodeletetype; a new feed gets 0 (never).</summary>
    Enum AutoDeleteTypes
        Never = 0
        NO_AUTODELETE = 0
        ByTime = 1
        DELETE_OLDER_THAN = 1
        ByCount = 2
        HISTORY_SIZE = 2
    End Enum

    ''' <summary>feeds.autodeleteinterval.</summary>
    Enum AutoDeleteTimeIntervals
        Days = 0
        DAY = 0
        Weeks = 1
        WEEK = 1
        Months = 2
        MONTH = 2
    End Enum

    ''' <summary>feeds.scheduleType; a new feed gets 1 (the global schedule).</summary>
    Enum ScheduleTypes
        None = 0
        UseGlobal = 1
        [Global] = 1
        Custom = 2
    End Enum

    ''' <summary>
    ''' showFeedDetails / showItemDetails, stored as 0/1 flags: 1 shows the page the program
    ''' writes (feed details, item content); 0 opens the feed's or item's own web page.
    ''' </summary>
    Enum FeedAndItemBrowsingOptions
        ShowCustomisedHTML = 1
        AlwaysShowItemContent = 1
    End Enum

    ''' <summary>
    ''' Unit of the check interval. A weekly schedule stores the day of the week instead of
    ''' Weeks, with the checks at the start time of that day.
    ''' </summary>
    Enum CheckIntervalUnits
        Minutes = 0
        Hours = 1
        Days = 2
        Weeks = 3
        Sun = 4
        Mon = 5
        Tue = 6
        Wed = 7
        Thu = 8
        Fri = 9
        Sat = 10
    End Enum

    ReadOnly Property InstallationID() As String
    Property DefaultSyncItemCount() As Integer
    Property SyncIfNewMaterial() As Boolean
    Property DevicePollAtStartup() As Boolean
    Property ShowUnreadOnly() As Boolean
    Property WindowWidth() As Integer
    Property WindowHeight() As Integer
    Property LocationX() As Integer
    Property LocationY() As Integer
    Property BrowserHomePageOption() As BrowserHomepageOptions
    Property CustomHomePage() As String
    Property ShowItemType() As ItemTypes
    Property ShowFeedDetails() As FeedAndItemBrowsingOptions
    Property ShowItemDetails() As FeedAndItemBrowsingOptions
    Property OperatingMode() As OperatingModes
    Property SuppressFeedCheckResultNotification() As Boolean
    Property MaxSimultaneousDownloads() As Integer
    ''' <summary>Seconds.</summary>
    Property DownloadTimeout() As Integer
    Property CheckIntervalUnit() As CheckIntervalUnits
    Property CheckIntervalCount() As Integer
    Property CheckStartTime() As TimeSpan
    Property DefaultSavePath() As String
    Property MakeSubDirs() As Boolean
    ''' <summary>The next check time of the global schedule, for a feed that is being added.</summary>
    Function BootstrapNewGlobalCheckTime() As Date
End Interface
