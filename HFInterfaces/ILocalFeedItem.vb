Imports HappyFishDataSource

''' <summary>
''' One item of a subscribed feed, over its row in the items table.
''' </summary>
Public Interface ILocalFeedItem
    ''' <summary>
    ''' What is done with the enclosure file. JustDelete deletes the file outright as Remove does;
    ''' a delete mirrored from a device sends the library copy to the Recycle Bin as Recycle does.
    ''' </summary>
    Enum DeleteEnclosureActions
        Remove = 0
        JustDelete = 0
        Recycle = 1
        PerformingMirroredDeleteSync = 1
    End Enum

    ''' <summary>
    ''' Stored in items.enclosurestate. The parts of the program name the same state in several
    ''' ways, so each state carries all its names:
    ''' 0 an enclosure nobody has fetched or looked at (a feed that skips downloads stores it;
    '''   a synced item whose file has gone goes back to it),
    ''' 1 waiting to be downloaded, 2 download broken off, 3 downloaded (in the library, on disk,
    ''' ready to sync), 4 download canceled, 5 download failed, 6 enclosure deleted,
    ''' 7 the item has no enclosure (the plug-ins leave these out of every sync).
    ''' </summary>
    Enum EnclosureStates
        Undefined = 0
        Skipped = 0
        NotDownloaded = 0
        HasNotBeenChecked = 0
        PendingDownload = 1
        NEED_TO_DOWNLOAD = 1
        [Partial] = 2
        Complete = 3
        Downloaded = 3
        EnclosureInLibrary = 3
        OnDisk = 3
        OnDiskMarkForDownload = 3
        AvailableForSync = 3
        HasEnclosure = 3
        has_enclosure = 3
        Canceled = 4
        Missing = 5
        Deleted = 6
        None = 7
        NoEnclosure = 7
        NoEnc = 7
        NotApplicable = 7
        EncTypeNotSupported = 7
        Purged = 7
    End Enum

    ReadOnly Property isCorrupted() As Boolean
    ReadOnly Property FeedID() As Integer
    ReadOnly Property ItemID() As Integer
    Property Title() As String
    Property Link() As String
    Property Description() As String
    Property Author() As String
    Property Comments() As String
    ReadOnly Property GUID() As String
    Property GUIDisPermalink() As Boolean
    Property PubDate() As Date
    Property Source() As String
    Property SourceURL() As String
    ReadOnly Property DateAquired() As Date
    Property IsRead() As Boolean
    WriteOnly Property IsReadNoDB() As Boolean
    Property Deleted() As Boolean
    Property HFComment() As String
    ReadOnly Property Categories() As String()
    ReadOnly Property CategoryDomains() As Dictionary(Of String, String)
    Property EnclosureURL() As String
    Property EnclosureLength() As Long
    Property EnclosureFileType() As String
    Property EnclosureLocalPath() As String
    Property EnclosureDownloadDate() As Date
    ReadOnly Property EnclosureFileName() As String
    Property EnclosureState() As EnclosureStates
    Property DoSync(ByVal DeviceID As Integer) As Boolean
    Property SyncDone(ByVal DeviceID As Integer) As Boolean

    Sub Initialize(ByRef dsHF As dsHappyFish, ByRef taItems As dsHappyFishTableAdapters.itemsTableAdapter, ByRef taItemSyncs As dsHappyFishTableAdapters.itemSynchronizationsTableAdapter, ByVal ItemID As Integer)
    Sub DeleteDeviceAssociation(ByVal DeviceID As Integer)
    Sub RecycleEnclosure(ByVal FullPath As String)
    Function BooleanToBit(ByVal value As Boolean) As Integer
    Function BitToBoolean(ByVal value As Long) As Boolean
    Sub UpdateLFI()
    Sub DeleteEnclosure(ByVal DeleteEnclosureAction As DeleteEnclosureActions)
    Sub Delete(ByVal RetainEnclosure As Boolean)
End Interface
