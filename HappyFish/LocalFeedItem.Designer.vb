Option Explicit On
Imports HFInterfaces
Imports HappyFishDataSource

Partial Public Class LocalFeedItem
    Implements ILocalFeedItem

#Region " Properties "
#Region " Table Structure Properties "
    Private _isCorrupted As Boolean
    Private _feedID As Integer
    Private _itemID As Integer
    Private _title As String
    Private _link As String
    Private _description As String
    Private _author As String
    Private _comments As String
    Private _guid As String
    Private _isPermalink As Boolean
    Private _pubDate As Date
    Private _source As String
    Private _sourceURL As String
    Private _dateAquired As Date
    Private _isRead As Boolean
    Private _deleted As Boolean
    Private _hfComment As String
    Private _categories() As String
    Private _categoryDomains As Dictionary(Of String, String)
    Private _enclosureURL As String
    Private _enclosureLength As Long
    Private _enclosureFileType As String
    Private _enclosureLocalPath As String
    Private _enclosureDownloadDate As Date
    Private _enclosureState As ILocalFeedItem.EnclosureStates
    Private _doSync As Boolean
    Private _syncDone As Boolean

    ''' <summary>
    ''' Value of True indicates an error was encountered during the initial
    ''' feeditem download and subsequent validity checks.  Further, the
    ''' LFI has been removed from the database.
    ''' </summary>
    ReadOnly Property IsCorrupted() As Boolean Implements ILocalFeedItem.isCorrupted
        Get
            Return _isCorrupted
        End Get
    End Property

    ReadOnly Property FeedID() As Integer Implements ILocalFeedItem.FeedID
        Get
            Return _feedID
        End Get
    End Property

  ''' <summary>
  ''' The unique ID of a single LocalFeedItem. 
  ''' </summary>
  ReadOnly Property ItemID() As Integer Implements ILocalFeedItem.ItemID
    Get
      Return _itemID
    End Get
  End Property

  ''' <summary>
  ''' The title of the item. 
  ''' </summary>
  Property Title() As String Implements ILocalFeedItem.Title
    Get
      Return _title
    End Get
    Set(ByVal value As String)
      _title = value
      _drwLFI.title = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The URL of the item. 
  ''' </summary>
  Property Link() As String Implements ILocalFeedItem.Link
    Get
      Return _link
    End Get
    Set(ByVal value As String)
      _link = value
      _drwLFI.link = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The item synopsis.
  ''' </summary>
  Property Description() As String Implements ILocalFeedItem.Description
    Get
      Return _description
    End Get
    Set(ByVal value As String)
      _description = value
      _drwLFI.description = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The item author's email address. 
  ''' </summary>
  Property Author() As String Implements ILocalFeedItem.Author
    Get
      Return _author
    End Get
    Set(ByVal value As String)
      _author = value
      _drwLFI.author = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' URL of a page for comments related to the item
  ''' </summary>
  Property Comments() As String Implements ILocalFeedItem.Comments
    Get
      Return _comments
    End Get
    Set(ByVal value As String)
      _comments = value
      _drwLFI.comments = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' A string that uniquely identifies the item. 
  ''' </summary>
  ReadOnly Property GUID() As String Implements ILocalFeedItem.GUID
    Get
      Return _guid
    End Get
  End Property

  ''' <summary>
  ''' Indicates if the GUID is a permanent link to the item.
  ''' </summary>
  Property GUIDisPermalink() As Boolean Implements ILocalFeedItem.GUIDisPermalink
    Get
      Return _isPermalink
    End Get
    Set(ByVal value As Boolean)
      _isPermalink = value
      _drwLFI.ispermalink = BooleanToBit(value)
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The date the item was published. 
  ''' </summary>
  Property PubDate() As Date Implements ILocalFeedItem.PubDate
    Get
      Return _pubDate
    End Get
    Set(ByVal value As Date)
      _pubDate = value
      _drwLFI.pubdate = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' Name of the Source. 
  ''' </summary>
  Property Source() As String Implements ILocalFeedItem.Source
    Get
      Return _source
    End Get
    Set(ByVal value As String)
      _source = value
      _drwLFI.source = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' Provides a pointer to the actual source.
  ''' </summary>
  Property SourceURL() As String Implements ILocalFeedItem.SourceURL
    Get
      Return _sourceURL
    End Get
    Set(ByVal value As String)
      _sourceURL = value
      _drwLFI.sourceurl = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The date and time the item was aquired by the LocalFeed.
  ''' </summary>
  ReadOnly Property DateAquired() As Date Implements ILocalFeedItem.DateAquired
    Get
      Return _dateAquired
    End Get
  End Property

  ''' <summary>
  ''' Indicates if item has been read. 
  ''' </summary>
  Property IsRead() As Boolean Implements ILocalFeedItem.IsRead
    Get
      Return _isRead
    End Get
    Set(ByVal Value As Boolean)
      _isRead = Value
      _drwLFI.isread = BooleanToBit(Value)
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' Sets the _isRead property but does not update the database.  This is used when the item is
  ''' read on a remote device and the change is propogated back to the desktop without updating
  ''' the master DB.
  ''' </summary>
  WriteOnly Property IsReadNoDB() As Boolean Implements ILocalFeedItem.IsReadNoDB
    Set(ByVal value As Boolean)
      _isRead = value
    End Set
  End Property

  ''' <summary>
  ''' Indicates if item is designated as deleted.
  ''' </summary>
  Property Deleted() As Boolean Implements ILocalFeedItem.Deleted
    Get
      Return _deleted
    End Get
    Set(ByVal Value As Boolean)
      _deleted = Value
      _drwLFI.deleted = BooleanToBit(Value)
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' Feed reader's Comtent for this feed item.
  ''' </summary>
  Property HFComment() As String Implements ILocalFeedItem.HFComment
    Get
      Return _hfComment
    End Get
    Set(ByVal Value As String)
      _hfComment = Value
      _drwLFI.hfcomment = Value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' A list of categories that this item is included under.
  ''' </summary>
    ReadOnly Property Categories() As String() Implements ILocalFeedItem.Categories
        Get
            Return _categories
        End Get
    End Property

    ReadOnly Property CategoryDomains() As Dictionary(Of String, String) Implements ILocalFeedItem.CategoryDomains
        Get
            Return _categoryDomains
        End Get
    End Property

#End Region

#Region " Enclosure Properties "
  ''' <summary>
  ''' URL for the downloadable media file.
  ''' </summary>
Property EnclosureURL() As String Implements ILocalFeedItem.EnclosureURL
    Get
      Return _enclosureURL
    End Get
    Set(ByVal value As String)
      _enclosureURL = value
      _drwLFI.enclosureurl = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The number of bytes in the media file.
  ''' </summary>
Property EnclosureLength() As Long Implements ILocalFeedItem.EnclosureLength
    Get
      Return _enclosureLength
    End Get
    Set(ByVal value As Long)
      _enclosureLength = value
      _drwLFI.enclosurelength = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The files type of the media file.
  ''' </summary>
Property EnclosureFileType() As String Implements ILocalFeedItem.EnclosureFileType
    Get
      Return _enclosureFileType
    End Get
    Set(ByVal value As String)
      _enclosureFileType = value
      _drwLFI.enclosurefiletype = value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' The full path to the downloaded media file. (Leave this empty if
  ''' the file is to be streamed.)
  ''' </summary>
  Property EnclosureLocalPath() As String Implements ILocalFeedItem.EnclosureLocalPath
    Get
      Return _enclosureLocalPath
    End Get
    Set(ByVal Value As String)
      _enclosureLocalPath = Value
      _drwLFI.enclosurelocalpath = Value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' Date/Time the enclosure was downloaded.
  ''' </summary>
Property EnclosureDownloadDate() As Date Implements ILocalFeedItem.EnclosureDownloadDate
    Get
      Return _enclosureDownloadDate
    End Get
    Set(ByVal Value As Date)
      _enclosureDownloadDate = Value
      _drwLFI.enclosuredownloaddate = Value
      UpdateLFI()
    End Set
  End Property

  ''' <summary>
  ''' Just the file name (no path).
  ''' </summary>
    ReadOnly Property EnclosureFileName() As String Implements ILocalFeedItem.EnclosureFileName
        Get
            Return IO.Path.GetFileName(_enclosureLocalPath)
        End Get
    End Property

#End Region

  ''' <summary>
  ''' Reflects the current state of the enclosure.  
  ''' </summary>
Property EnclosureState() As ILocalFeedItem.EnclosureStates Implements ILocalFeedItem.EnclosureState
    Get
      Return _enclosureState
    End Get
    Set(ByVal Value As ILocalFeedItem.EnclosureStates)
      _enclosureState = Value
      _drwLFI.enclosurestate = CInt(Value)
      UpdateLFI()
    End Set
  End Property

    Property DoSync(ByVal DeviceID As Integer) As Boolean Implements ILocalFeedItem.DoSync
        Get
            Dim drwLFISync() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow
            drwLFISync = _dsHF.itemSynchronizations.Select("deviceid = '" & DeviceID & "' AND itemid = '" & _itemID & "'")
            If drwLFISync.Length > 0 Then
                Return BitToBoolean(drwLFISync(0).dosync)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim drwLFISync() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow
            drwLFISync = _dsHF.itemSynchronizations.Select("deviceid = '" & DeviceID & "' AND itemid = '" & _itemID & "'")
            If drwLFISync.Length > 0 Then
                'that's good
                If value Then
                    'if we're setting the value to "true" then that's all we have to do,
                    drwLFISync(0).dosync = BooleanToBit(value)
                    _taItemSyncs.Update(_dsHF.itemSynchronizations)
                Else
                    'if we're setting the value to "false" and the feeditem has been synchronized...
                    If BitToBoolean(drwLFISync(0).syncdone) Then
                        'then 'dosync' is a value we want to remember...the device doesn't because everything
                        'updates when cables are attached.  i.e. it doesn't control its own synchronization.
                        drwLFISync(0).dosync = BooleanToBit(value)
                        _taItemSyncs.Update(_dsHF.itemSynchronizations)
                        'synchro updates go from the DB to the Device...if the Device
                        'reports a new value then it's up to the FR to clean up after
                    Else
                        'it's not being synchronized, let's delete the record.
                        DeleteDeviceAssociation(DeviceID)
                    End If
                End If
            Else
                If value Then
                    'we couldn't find the device/feeditem combo and we want to CREATE it
                    CreateDeviceAssociation(DeviceID)
                End If
            End If
        End Set
    End Property

    Property SyncDone(ByVal DeviceID As Integer) As Boolean Implements ILocalFeedItem.SyncDone
        Get
            Dim drwLFISync() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow
            drwLFISync = _dsHF.itemSynchronizations.Select("deviceid = '" & DeviceID & "' AND itemid = '" & _itemID & "'")
            If drwLFISync.Length > 0 Then
                Return BitToBoolean(drwLFISync(0).syncdone)
            Else
                'this shouldn't happen.
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim drwLFISync() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow
            drwLFISync = _dsHF.itemSynchronizations.Select("deviceid = '" & DeviceID & "' AND itemid = '" & _itemID & "'")
            If drwLFISync.Length > 0 Then
                drwLFISync(0).syncdone = BooleanToBit(value)
                _taItemSyncs.Update(_dsHF.itemSynchronizations)
            Else
                If value Then
                    'SyncDone is a value that is (or should be) initiated by the NetMud when the
                    'item was determined to be successfully aquired on the device.  When we get
                    'this aknowledgement, we create the tie to the device and set SyncDone=true
                    'while we're at it.
                    CreateDeviceAssociation(DeviceID, True)
                End If
            End If
        End Set
    End Property
#End Region

    '' Hooked to a reference to dsHappyFish residing in the Form owning an instance of LocalFeed.	
    Private _drwLFI As HappyFishDataSource.dsHappyFish.itemsRow
    Private _dsHF As dsHappyFish
    Private _taItems As dsHappyFishTableAdapters.itemsTableAdapter
    Private _taItemSyncs As dsHappyFishTableAdapters.itemSynchronizationsTableAdapter

    Public Sub New(ByRef dsHF As HappyFishDataSource.dsHappyFish, ByRef taItems As dsHappyFishTableAdapters.itemsTableAdapter, ByRef taItemSyncs As dsHappyFishTableAdapters.itemSynchronizationsTableAdapter, ByVal ItemID As Integer)
        Initialize(dsHF, taItems, taItemSyncs, ItemID)
    End Sub

    Sub Initialize(ByRef dsHF As HappyFishDataSource.dsHappyFish, ByRef taItems As dsHappyFishTableAdapters.itemsTableAdapter, ByRef taItemSyncs As dsHappyFishTableAdapters.itemSynchronizationsTableAdapter, ByVal ItemID As Integer) Implements HFInterfaces.ILocalFeedItem.Initialize
        _dsHF = dsHF
        _taItems = taItems
        _taItemSyncs = taItemSyncs
        _itemID = ItemID
#Region " Initialize Variables from DB DataSource Row "
    _isCorrupted = False 'we wouldn't be creating it otherwise
    Dim drwLFI As HappyFishDataSource.dsHappyFish.itemsRow() = CType(_dsHF.items.Select("itemid = '" & ItemID & "'"), HappyFishDataSource.dsHappyFish.itemsRow())
    _drwLFI = drwLFI(0)
    FillItemInfo()

#End Region

  End Sub

  Public Event UpdateRequested(ByVal ParentFeedID As Integer, ByVal RequestingItemID As Integer)

  Public Sub Delete(ByVal RetainEnclosure As Boolean) Implements ILocalFeedItem.Delete
    'Flag the item as Deleted
    Deleted = True
    'Delete any mediafile associated with the item.
    If Not RetainEnclosure AndAlso _enclosureLocalPath <> "" Then
      DeleteEnclosure(ILocalFeedItem.DeleteEnclosureActions.Recycle)
    End If
  End Sub

    Public Sub CreateDeviceAssociation(ByVal DeviceID As Integer)
        'Creates an empty tie to a device
        Dim drwSync As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow = _dsHF.itemSynchronizations.NewitemSynchronizationsRow
        drwSync.deviceid = DeviceID
        drwSync.syncdone = 0
        drwSync.dosync = 1
        drwSync.itemid = _itemID
        _dsHF.itemSynchronizations.AdditemSynchronizationsRow(drwSync)

        _taItemSyncs.Update(_dsHF.itemSynchronizations)
        'The '.Fill' below will also be needed after LFI gets and fills
        'the dsHappyFish.additem(drwNewItem)
        _taItemSyncs.Fill(_dsHF.itemSynchronizations)
    End Sub

    Private Sub CreateDeviceAssociation(ByVal DeviceID As Integer, ByVal SetSyncDoneTrue As Boolean)
        'Creates an empty tie to a device
        Dim drwSync As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow = _dsHF.itemSynchronizations.NewitemSynchronizationsRow
        drwSync.deviceid = DeviceID
        drwSync.syncdone = BooleanToBit(SetSyncDoneTrue)
        drwSync.dosync = 1
        drwSync.itemid = _itemID
        _dsHF.itemSynchronizations.AdditemSynchronizationsRow(drwSync)

        _taItemSyncs.Update(_dsHF.itemSynchronizations)
        'The '.Fill' below will also be needed after LFI gets and fills
        'the dsHappyFish.additem(drwNewItem)
        _taItemSyncs.Fill(_dsHF.itemSynchronizations)
    End Sub

    Sub DeleteDeviceAssociation(ByVal DeviceID As Integer) Implements ILocalFeedItem.DeleteDeviceAssociation
        Dim drwLFISync() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow = _dsHF.itemSynchronizations.Select("deviceid = '" & DeviceID & "' AND itemid = '" & _itemID & "'")
        For Each drwSync As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow In drwLFISync
            'SyncDeleting (the field state associated with the row)
            'isn't reported to the device nor to the feedreader, it merely contains the current
            'state of synchronization for that row BEFORE the underlying record gets deleted.
            'We will ''Sync' with the device by insuring that the future 'Select's keyed to the Source-
            'Device relationship don't return the specific Row and then update the database.  This
            'will effictively remove the entity from the SyncState of the device in terms of 'making it so'
            'at the IFR level, and it effictively 'makes it so' by removing the relationship.
            drwSync.Delete()
        Next
        _taItemSyncs.Update(_dsHF.itemSynchronizations)

        'The '.Fill' below will also be needed after LFI gets and fills
        'the dsHappyFish.additem(drwNewItem)
        _taItemSyncs.Fill(_dsHF.itemSynchronizations)
    End Sub

    Sub DeleteEnclosure(ByVal DeleteEnclosureAction As ILocalFeedItem.DeleteEnclosureActions) Implements ILocalFeedItem.DeleteEnclosure
        'Set to EnclosureState to "Deleted" to clue the iFR to not worry about it.
        EnclosureState = ILocalFeedItem.EnclosureStates.Deleted
        'in either case, we want the enclosure to be gone.
        If Not EnclosureLocalPath Is Nothing Then
            Try
                Dim EncFI As System.IO.FileInfo = New System.IO.FileInfo(EnclosureLocalPath)
                If EncFI.Exists Then
                    Select Case DeleteEnclosureAction
                        Case ILocalFeedItem.DeleteEnclosureActions.Remove
                            'About to learn exception handling the hard way.
                            Try
                                'Tried this and it throws a "General Exception" and does not seem to clear
                                'up until the program is halted, prevent the garbage collector from deleting
                                'the file.
                                EncFI.Delete()
                            Catch ex As Exception
                                'We're giving up.
                                Console.WriteLine("file delete failed in lfi line 517")
                            End Try
                        Case ILocalFeedItem.DeleteEnclosureActions.Recycle
                            Try
                                RecycleEnclosure(EncFI.FullName)
                            Catch ex As Exception
                                'We're giving up.
                                Console.WriteLine("file recycle failed in lfi line 523")
                            End Try
                    End Select
                End If
            Catch EX As Exception
                'there is a race condition as more than one FI is invoking this code
                'at about the same time.  It trhows an error when one process deletes the file and it
                'can't find it when the second process goes in there to delete it.
                'All we're saving the program by ignoring these runtime errors is labor
                'so the file is either gone (deleted) or going to the recycle bin.
                Console.WriteLine("Nonfatal enclosure delete error")
            End Try
        End If
    End Sub

    Public Class CompareByItemID
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                If CInt(x) = CInt(y) Then
                    Return 0
                ElseIf CInt(x) > CInt(y) Then
                    Return 1
                ElseIf CInt(x) < CInt(y) Then
                    Return -1
                Else
                    'X IS NOT COMPARABLE TO Y but I just don't know what y don't work.
                End If
            End If
            'the FOLLOWING LINE WILL NEVER EXECUTE
            Return Nothing
        End Function
    End Class

    Public Class CompareByItemIDReverse
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                If CInt(x) = CInt(y) Then
                    Return 0
                ElseIf CInt(x) < CInt(y) Then
                    Return 1
                ElseIf CInt(x) > CInt(y) Then
                    Return -1
                Else
                    'X IS NOT COMPARABLE TO Y but I just don't know what y don't work.
                End If
            End If
            'the FOLLOWING LINE WILL NEVER EXECUTE
            Return Nothing
        End Function
    End Class

    Public Class CompareByTitle
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                Return StrComp(CStr(x), CStr(y), CompareMethod.Text)
            End If
        End Function
    End Class

    Public Class CompareByFileSize
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                If CDec(x) = CDec(y) Then
                    Return 0
                ElseIf CDec(x) < CDec(y) Then
                    Return 1
                ElseIf CDec(x) > CDec(y) Then
                    Return -1
                Else
                    'NOT COMPARABLE
                End If
            End If
            'the FOLLOWING LINE WILL NEVER EXECUTE
            Return Nothing
        End Function
    End Class

    Public Class CompareByPubDate
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                Return Date.Compare(CDate(x), CDate(y))
            End If
        End Function
    End Class

    Public Class CompareByDateAquired
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                Return Date.Compare(CDate(x), CDate(y))
            End If
        End Function
    End Class

    Public Class CompareByHFComment
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                Return StrComp(CStr(x), CStr(y), CompareMethod.Text)
            End If
        End Function
    End Class

    Public Class CompareByFeedTitle
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                Return StrComp(CStr(x), CStr(y), CompareMethod.Text)
            End If
        End Function
    End Class

    Public Class CompareByAuthor
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                Return StrComp(CStr(x), CStr(y), CompareMethod.Text)
            End If
        End Function
    End Class

    Public Class CompareByCategories
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If x Is Nothing And y Is Nothing Then
                Return 0
            ElseIf y Is Nothing Then
                Return 1
            ElseIf x Is Nothing Then
                Return -1
            Else
                Return StrComp(CStr(x), CStr(y), CompareMethod.Text)
            End If
        End Function
    End Class

    Sub RecycleEnclosure(ByVal FullPath As String) Implements ILocalFeedItem.RecycleEnclosure
        If Not System.IO.File.Exists(FullPath) Then
            MsgBox("Could not find " & FullPath & "." & vbCrLf & "Please verify the path.")
        Else
            Try
                FileIO.FileSystem.DeleteFile(FullPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Catch MyException As Exception
                MsgBox(MyException.Message)
            End Try
        End If
    End Sub

    Function BooleanToBit(ByVal value As Boolean) As Integer Implements ILocalFeedItem.BooleanToBit
        If value Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Function BitToBoolean(ByVal value As Long) As Boolean Implements ILocalFeedItem.BitToBoolean
        If value = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Sub UpdateLFI() Implements ILocalFeedItem.UpdateLFI
        Try
            _taItems.Update(_dsHF.items)
        Catch ex As Exception
            Console.WriteLine("LOCAL FEED ITEM UPDATE FAILED!!!!")
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
End Class
