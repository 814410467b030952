' Connects a media-feed program to the local iTunes library through the iTunes COM API, and keeps
' this device's settings in a row of the host's devices table. The host calls Initialize first,
' then either FillDeviceInfo (an existing row) or AssociateDevice (a new row), and after that
' Synchronize. Synchronize walks every feed and, per its sync profile, copies enclosure files in
' through PutFile or takes them out through RemoveFile. PutFile picks a plain add or a re-encode
' from the stored encoding. Tracks this code adds carry "#hfsync#" at the end of their iTunes
' comment, and every later lookup or delete matches on that marker together with the file's ID3
' title.
Imports iTunesLib

Imports System.Text

''' <summary>
''' Property setters write through _drwDevice and _taDevices, so they need Initialize and then
''' FillDeviceInfo (or a successful AssociateDevice) to have run first.
''' </summary>
Public Class Device
    Implements HFInterfaces.IDevice

    ''' <summary>
    ''' Only the tag state is set here; the iTunes connection and data sources come later from
    ''' Initialize.
    ''' </summary>
    Public Sub New()

        Me._deviceTagState = DeviceTagStates.CleanDevice

    End Sub

#Region "Interface Properties"

    ''' <summary>
    ''' True tells the host that a single instance of this device covers the whole iTunes library.
    ''' </summary>
    Public ReadOnly Property IsSingleInstanceDevice() As Boolean Implements HFInterfaces.IDevice.IsSingleInstanceDevice
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Three entries, shown to the user as what must be installed for the plugin to work.
    ''' </summary>
    Public ReadOnly Property RequiredComponenets() As String() Implements HFInterfaces.IDevice.RequiredComponenets
        Get
            Dim ret(2) As String

            ret(0) = "iTunes Application"
            ret(1) = "iTunesDevice.dll (in plugin folder)"
            ret(2) = "Interop.iTunesLib.dll (in plugin folder)"

            Return ret
        End Get
    End Property
    Public ReadOnly Property MenuText() As String Implements HFInterfaces.IDevice.MenuText
        Get
            Return "iTunes Library"
        End Get
    End Property
    ''' <summary>
    ''' This value is written to the devicetype and devicetag columns of a new row, and
    ''' AssociateDevice uses it to find this plugin's existing row.
    ''' </summary>
    Public ReadOnly Property DeviceType() As Integer Implements HFInterfaces.IDevice.DeviceType
        Get
            Return 3
        End Get
    End Property
    ''' <summary>
    ''' Needs Initialize to have created _itApp; it is True when iTunes reports a library source.
    ''' </summary>
    Public ReadOnly Property IsAvailable() As Boolean Implements HFInterfaces.IDevice.IsAvailable
        Get
            Return Not IsNothing(Me._itApp.LibrarySource)
        End Get
    End Property

    Public ReadOnly Property DeviceID() As Integer Implements HFInterfaces.IDevice.DeviceID
        Get
            Return Me._deviceID
        End Get
    End Property

    Public ReadOnly Property DeviceTag() As String Implements HFInterfaces.IDevice.DeviceTag
        Get
            Return Me._deviceTag
        End Get
    End Property

    ''' <summary>
    ''' Each of these setters updates the cached field and the bound row, then pushes the whole
    ''' dataset to the database straight away.
    ''' </summary>
    Public Property Name() As String Implements HFInterfaces.IDevice.Name
        Get
            Return Me._deviceName
        End Get
        Set(ByVal Value As String)
            Me._deviceName = Value

            Me._drwDevice.name = Value
            Me.UpdateDeviceDataSource()
        End Set
    End Property

    Public Property AutoSync() As Boolean Implements HFInterfaces.IDevice.AutoSync
        Get
            Return Me._autoSync
        End Get
        Set(ByVal Value As Boolean)
            Me._autoSync = Value

            ' The row keeps the flag as an integer: 1 for True, 0 for False.
            Me._drwDevice.autosync = Me.BooleanToBit(Value)
            Me.UpdateDeviceDataSource()
        End Set
    End Property

    Public Property SyncDir() As String Implements HFInterfaces.IDevice.SyncDir
        Get
            Return Me._syncDir
        End Get
        Set(ByVal Value As String)
            Me._syncDir = Value
            Me._drwDevice.syncdir = Value
            Me.UpdateDeviceDataSource()
        End Set
    End Property

#End Region

#Region "Local Properties"

    ''' <summary>
    ''' The four settings below live only in the single devicespecificsettings column, so each
    ''' setter rebuilds that whole string.
    ''' </summary>
    Public Property MirrorDelete() As Boolean
        Get
            Return Me._mirrorDelete
        End Get
        Set(ByVal Value As Boolean)
            Me._mirrorDelete = Value
            ' UpdateIntrinsicSetting assigns the field again and then serializes all four fields,
            ' so the value set here is also persisted.
            Me.UpdateIntrinsicSetting(IntrinsicSettings.MirrorDelete, Value)
        End Set
    End Property

    Public Property DeleteOneStaredFiles() As Boolean
        Get
            Return Me._deleteOneStartedFiles
        End Get
        Set(ByVal Value As Boolean)
            Me._deleteOneStartedFiles = Value
            Me.UpdateIntrinsicSetting(IntrinsicSettings.DeleteOneStartedFiles, Value)
        End Set
    End Property

    ''' <summary>
    ''' Stored as its integer value in the first field of the settings string.
    ''' </summary>
    Public Property CreatePlaylists() As PlaylistOptions
        Get
            Return Me._createPlaylists
        End Get
        Set(ByVal Value As PlaylistOptions)
            Me._createPlaylists = Value
            Me.UpdateIntrinsicSetting(IntrinsicSettings.CreatePlaylists, Value)
        End Set
    End Property

    ''' <summary>
    ''' "none" means files are added as they are; any other value is matched against iTunes encoder
    ''' names in ReencodeToDevice.
    ''' </summary>
    Public Property Encoding() As String
        Get
            Return Me._encoding
        End Get
        Set(ByVal Value As String)
            Me._encoding = Value
            ' A value containing ";" would be cut at that character when read back, because
            ' FillDeviceInfo splits on ";" and keeps only the fourth field.
            Me.UpdateIntrinsicSetting(IntrinsicSettings.Encoding, Value)
        End Set
    End Property

    ''' <summary>
    ''' Feed and Genre pick a named playlist. None and Group both fall into the Case Else branches,
    ''' so those tracks go only into the main library playlist.
    ''' </summary>
    Public Enum PlaylistOptions
        None = 0
        Feed = 1
        Genre = 2
        Group = 3
    End Enum

#End Region

#Region "API Properties"

    ''' <summary>
    ''' The host sets this to ask a running Synchronize to stop. Synchronize polls it before each
    ''' item and clears it when it stops.
    ''' </summary>
    Public Property SyncCancelRequested() As Boolean Implements HFInterfaces.IDevice.SyncCancelRequested
        Get
            Return Me._SyncCancelRequested
        End Get
        Set(ByVal value As Boolean)
            Me._SyncCancelRequested = value
        End Set
    End Property

#End Region

#Region "Interface Methods"

    ''' <summary>
    ''' The dataset and adapter are kept as references shared with the host, so updates made here go
    ''' into the host's own tables.
    ''' </summary>
    Public Sub Initialize(ByVal Parent As HFInterfaces.IParent, ByRef AllFeeds As System.Collections.Generic.List(Of HFInterfaces.ILocalFeed), ByRef ds As HappyFishDataSource.dsHappyFish, ByRef ta As HappyFishDataSource.dsHappyFishTableAdapters.devicesTableAdapter, ByVal InstallationID As String) Implements HFInterfaces.IDevice.Initialize

        ' Creating the iTunesApp COM object connects to iTunes. Every later iTunes call goes
        ' through this one instance.
        Me._itApp = New iTunesLib.iTunesApp

        Me._dsHF = ds
        Me._taDevices = ta

        Me._allFeeds = AllFeeds
        Me._parent = Parent

        Me._installationID = InstallationID

        ' Clears any cancel request left over from an earlier session.
        Me._SyncCancelRequested = False

    End Sub

    ''' <summary>
    ''' Binds this object to a devices row and copies its columns into fields. Null columns get
    ''' defaults: empty tag and name, AutoSync off, sync dir "\".
    ''' </summary>
    Public Sub FillDeviceInfo(ByRef dr As HappyFishDataSource.dsHappyFish.devicesRow) Implements HFInterfaces.IDevice.FillDeviceInfo

        Dim drw As HappyFishDataSource.dsHappyFish.devicesRow

        ' The row is kept for later writes; the setters and UpdateIntrinsicSetting change it in
        ' place.
        Me._drwDevice = dr

        drw = Me._drwDevice
        Me._deviceID = drw.deviceid
        If drw.IsdevicetagNull Then
            Me._deviceTag = ""
        Else
            Me._deviceTag = drw.devicetag
        End If
        If drw.IsnameNull Then
            Me._deviceName = ""
        Else
            Me._deviceName = drw.name
        End If
        If drw.IsautosyncNull Then
            Me._autoSync = False
        Else
            ' Any non-zero stored value reads as True.
            Me._autoSync = Me.BitToBoolean(drw.autosync)
        End If
        If drw.IssyncdirNull Then
            Me._syncDir = "\"
        Else
            Me._syncDir = drw.syncdir
        End If

        ' A null settings column gives the same defaults that CreateDatabaseRecord writes: no
        ' playlists, both flags off, encoding "none".
        If drw.IsdevicespecificsettingsNull Then
            Me._createPlaylists = PlaylistOptions.None
            Me._deleteOneStartedFiles = False
            Me._mirrorDelete = False
            Me._encoding = "none"
        Else
            Dim aryDeviceSpecificSettings() As String
            ' The format is "playlistOption;deleteOneStarred;mirrorDelete;encoding". For example
            ' "2;1;0;AAC" gives Genre, True, False, "AAC". Fewer than four fields makes the
            ' indexing below throw.
            aryDeviceSpecificSettings = drw.devicespecificsettings.Split(New Char() {";"c})
            ' The first field is a decimal string, converted through Integer to the enum value.
            Me._createPlaylists = CType(aryDeviceSpecificSettings(0), PlaylistOptions)
            Me._deleteOneStartedFiles = Me.BitToBoolean(CType(aryDeviceSpecificSettings(1), Integer))
            Me._mirrorDelete = Me.BitToBoolean(CType(aryDeviceSpecificSettings(2), Integer))
            Me._encoding = aryDeviceSpecificSettings(3)
        End If

        drw = Nothing

    End Sub

    ''' <summary>
    ''' Allows only one iTunes row per device type. A second attempt shows a message and changes
    ''' nothing.
    ''' </summary>
    Public Sub AssociateDevice() Implements HFInterfaces.IDevice.AssociateDevice

        Dim arwDevices() As HappyFishDataSource.dsHappyFish.devicesRow

        ' The DataTable filter compares devicetype with the text "3", built from DeviceType.
        arwDevices = CType(Me._dsHF.devices.Select("devicetype = '" & Me.DeviceType & "'"), HappyFishDataSource.dsHappyFish.devicesRow())

        If arwDevices.Length = 0 Then
            ' Only a stored and reloaded row leads on to the settings dialog and the parent
            ' callback.
            If Me.CreateDatabaseRecord() Then
                Me.FinishDeviceAssociation()
            Else
                MessageBox.Show("An error occured while associating the iTunes Library.  Please try again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Else
            MessageBox.Show("The iTunes Library was previously configured for synchronization." & vbNewLine & "See the Synchronization Target Management panel for more info.", "Error...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    ''' <summary>
    ''' Inserts the default row, saves it, reloads the table and binds this object to the reloaded
    ''' row. Any exception on the way gives False.
    ''' </summary>
    Private Function CreateDatabaseRecord() As Boolean

        Dim dr As HappyFishDataSource.dsHappyFish.devicesRow
        Dim arwDevices() As HappyFishDataSource.dsHappyFish.devicesRow
        Dim blnSuccess As Boolean

        Try

            dr = Me._dsHF.devices.NewdevicesRow

            With dr
                ' The tag is the device type as text, which makes it the same for every
                ' installation.
                .devicetag = Me.DeviceType.ToString
                .name = "iTunes Library"
                .devicetype = Me.DeviceType
                .autosync = 0
                .syncdir = ":\"

                ' Builds "0;0;0;none", which FillDeviceInfo parses back to the defaults.
                Dim newSettings As New System.Text.StringBuilder
                newSettings.Append(0)
                newSettings.Append(";")
                newSettings.Append(Me.BooleanToBit(False))
                newSettings.Append(";")
                newSettings.Append(Me.BooleanToBit(False))
                newSettings.Append(";")
                newSettings.Append("none")
                .devicespecificsettings = newSettings.ToString
            End With

            Me._dsHF.devices.AdddevicesRow(dr)
            ' Update writes the new row, then Fill reloads the table, so the row read next carries
            ' the deviceid the database assigned.
            Me._taDevices.Update(Me._dsHF)
            Me._taDevices.Fill(Me._dsHF.devices)

            arwDevices = CType(Me._dsHF.devices.Select("devicetype = '" & Me.DeviceType & "'"), HappyFishDataSource.dsHappyFish.devicesRow())
            ' Binding takes the first row of this type; AssociateDevice has just checked that no
            ' earlier row existed.
            Me.FillDeviceInfo(arwDevices(0))

            blnSuccess = True

        Catch ex As Exception
            blnSuccess = False
        End Try

        Return blnSuccess

    End Function

    ''' <summary>
    ''' Removal of the association is left to the parent, identified by this device's ID.
    ''' </summary>
    Public Sub DisassociateDevice() Implements HFInterfaces.IDevice.DisassociateDevice

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '
        '  CANNOT DELETE DEVICETAG IN DEVICE OBJECT
        '
        '  devicetag is the itunes private key
        '
        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Me._parent.DissassociateDevice(Me._deviceID)

    End Sub

    ''' <summary>
    ''' The panel gets this object, so settings changed there go through the property setters and
    ''' are saved as they change.
    ''' </summary>
    Public Sub ShowSettingsDialog() Implements HFInterfaces.IDevice.ShowSettingsDialog

        Dim pnlDevices As DevicesPanel
        pnlDevices = New DevicesPanel(Me)
        pnlDevices.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs after the new row is bound; the dialog is modal, so the parent is told only after it
    ''' closes.
    ''' </summary>
    Private Sub FinishDeviceAssociation()

        '    Show the device settings dialog
        '    Tell the call back that you are finished.

        Me.ShowSettingsDialog()

        Me._parent.FinishDeviceAssociation(Me._deviceID)

    End Sub

    ''' <summary>
    ''' Matches the integer bit the devices table uses: True gives 1 and False gives 0.
    ''' </summary>
    Private Function BooleanToBit(ByVal value As Boolean) As Integer

        If value Then
            Return 1
        Else
            Return 0
        End If

    End Function

    Private Function BitToBoolean(ByVal value As Long) As Boolean

        If value = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Applies one changed setting, serializes all four into the bound row and saves the dataset.
    ''' The public setters call this after assigning the same field themselves.
    ''' </summary>
    Private Sub UpdateIntrinsicSetting(ByVal Setting As IntrinsicSettings, ByVal Value As Object)

        '  These settings are loaded from the dataset
        '  They are unique settings for this plugin

        Select Case Setting
            Case IntrinsicSettings.CreatePlaylists
                Me._createPlaylists = CType(Value, PlaylistOptions)
            Case IntrinsicSettings.DeleteOneStartedFiles
                Me._deleteOneStartedFiles = CType(Value, Boolean)
            Case IntrinsicSettings.MirrorDelete
                Me._mirrorDelete = CType(Value, Boolean)
            Case IntrinsicSettings.Encoding
                Me._encoding = CType(Value, String)
        End Select

        ' The field order must match the indexes FillDeviceInfo reads: playlist option, delete
        ' flag, mirror flag, encoding.
        Dim newSettings As New System.Text.StringBuilder
        newSettings.Append(CInt(Me._createPlaylists))
        newSettings.Append(";")
        newSettings.Append(Me.BooleanToBit(Me._deleteOneStartedFiles))
        newSettings.Append(";")
        newSettings.Append(Me.BooleanToBit(Me._mirrorDelete))
        newSettings.Append(";")
        newSettings.Append(Me._encoding)
        Me._drwDevice.devicespecificsettings = newSettings.ToString()

        Me.UpdateDeviceDataSource()

    End Sub

    ''' <summary>
    ''' Picks which field UpdateIntrinsicSetting assigns from its Object argument.
    ''' </summary>
    Private Enum IntrinsicSettings
        CreatePlaylists
        DeleteOneStartedFiles
        MirrorDelete
        Encoding
    End Enum

    ''' <summary>
    ''' Saves every pending change in the shared dataset through the devices adapter, not just this
    ''' row.
    ''' </summary>
    Public Sub UpdateDeviceDataSource()

        Me._taDevices.Update(Me._dsHF)

    End Sub

    Private Sub ReleaseITunes()

        Me._itApp = Nothing

    End Sub

    ''' <summary>
    ''' The cancel flag behind SyncCancelRequested.
    ''' </summary>
    Private _SyncCancelRequested As Boolean

    ''' <summary>
    ''' Needs iTunes to be available. It first deletes one-starred synced tracks when that option is
    ''' set, then handles each feed by its profile for this device. A cancel request seen before any
    ''' item ends the whole run at once, leaving later feeds untouched. An exception in any feed
    ''' ends the run and is written to the console.
    ''' </summary>
    Public Sub Synchronize(ByVal cdArgs As HFInterfaces.IConnectedDeviceArgs, ByVal DefaultSyncItemCount As Integer) Implements HFInterfaces.IDevice.Synchronize

        ' return on canceled...

        Dim aySyncedItems() As HappyFishDataSource.dsHappyFish.itemsRow
        Dim stackToSync As System.Collections.Generic.Stack(Of HFInterfaces.ILocalFeedItem)

        Dim ii As Integer
        Dim jj As Integer
        Dim kk As Integer
        Dim ll As Integer
        Dim mm As Integer
        Dim lfi As HFInterfaces.ILocalFeedItem

        If Me.IsAvailable() Then

            ' Runs before any copying, so tracks rated 20 are gone from iTunes before this run
            ' adds new ones.
            If Me._deleteOneStartedFiles Then
                Me.DoDeleteOneStaredFiles()
            End If

            ' Do recent syncing
            Try

            For ii = 0 To Me._allFeeds.Count - 1
                Select Case _allFeeds(ii).SyncProfileType(Me._deviceID)
                    ' NoSync: every item this device already holds is taken out of iTunes, except
                    ' items whose enclosure type is unsupported.
                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.NoSync

                        For mm = 0 To _allFeeds(ii).Items.Length - 1
                            If Me._SyncCancelRequested Then
                                Me._SyncCancelRequested = False
                                Exit Sub
                            End If

                            If _allFeeds(ii).Items(mm).EnclosureState <> HFInterfaces.ILocalFeedItem.EnclosureStates.EncTypeNotSupported Then
                                If _allFeeds(ii).Items(mm).SyncDone(Me._deviceID) Then
                                    Me.RemoveFile(_allFeeds(ii).Items(mm))
                                End If
                            End If
                        Next
                    ' SyncNewest: every item with an enclosure that has not yet been synced is
                    ' sent, with no limit on the count.
                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.SyncNewest
                        For ll = 0 To _allFeeds(ii).Items.Length - 1
                            If Me._SyncCancelRequested Then
                                Me._SyncCancelRequested = False
                                Exit Sub
                            End If

                            If _allFeeds(ii).Items(ll).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.HasEnclosure Then
                                If Not _allFeeds(ii).Items(ll).SyncDone(Me._deviceID) Then
                                    ' When the enclosure file is missing, the item's state is set
                                    ' back to HasNotBeenChecked and no copy is tried.
                                    If Not System.IO.File.Exists(_allFeeds(ii).Items(ll).EnclosureLocalPath) Then
                                        _allFeeds(ii).Items(ll).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.HasNotBeenChecked
                                    Else
                                        ' The item is marked synced only when PutFile reports
                                        ' success, so a failure is tried again on the next run.
                                        _allFeeds(ii).Items(ll).SyncDone(Me._deviceID) = Me.PutFile(_allFeeds(ii).Items(ll), _allFeeds(ii))
                                    End If
                                End If
                            End If
                        Next
                    ' SyncRecent keeps only the N newest items per feed. Rows are taken newest
                    ' first by descending itemID, a trimming pass removes synced items beyond N,
                    ' and then a second pass queues unsynced files to fill the N slots.
                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.SyncRecent

                        'get the most recently downloaded items
                        aySyncedItems = CType(Me._dsHF.items.Select("enclosureState <> '" & HFInterfaces.ILocalFeedItem.EnclosureStates.EncTypeNotSupported & "' AND feedid = '" & _allFeeds(ii).FeedID & "'", "itemID DESC"), HappyFishDataSource.dsHappyFish.itemsRow())

                        Dim intCountToSync As Integer
                        intCountToSync = _allFeeds(ii).SyncRecentCount(Me._deviceID)
                        ' -1 means the feed has no count of its own, so the caller's default count
                        ' is used.
                        If intCountToSync = -1 Then
                            intCountToSync = DefaultSyncItemCount
                        End If

                        Dim newIntDownloadCount As Integer
                        newIntDownloadCount = 0
                        ' Trimming pass. Example with N=3 and ids 10..6, where 10 and 6 are
                        ' synced, 9 and 7 have enclosures and 8 does not: 10, 9 and 7 fill the
                        ' three slots, 8 is skipped, and 6 is removed.
                        For jj = 0 To aySyncedItems.Length - 1
                            If Me._SyncCancelRequested Then
                                Me._SyncCancelRequested = False
                                Exit Sub
                            End If

                            For kk = 0 To _allFeeds(ii).Items.Length - 1
                                If aySyncedItems(jj).itemid = _allFeeds(ii).Items(kk).ItemID Then
                                    ' Both synced items and unsynced items with an enclosure use
                                    ' up a slot. Items without an enclosure never do, so they
                                    ' never push older items out.
                                    If newIntDownloadCount < intCountToSync Then
                                        If _allFeeds(ii).Items(kk).SyncDone(Me._deviceID) Then
                                            newIntDownloadCount += 1
                                        Else
                                            If _allFeeds(ii).Items(kk).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.HasEnclosure Then
                                                newIntDownloadCount += 1
                                            End If
                                        End If
                                    Else
                                        If _allFeeds(ii).Items(kk).SyncDone(Me._deviceID) Then
                                            Me.RemoveFile(_allFeeds(ii).Items(kk))
                                        End If
                                    End If
                                End If
                            Next
                        Next

                        ' Queueing pass over the same order. An item whose file is missing does
                        ' not count here, so this pass can reach further down the list than the
                        ' trimming pass did.
                        newIntDownloadCount = 0
                        stackToSync = New System.Collections.Generic.Stack(Of HFInterfaces.ILocalFeedItem)
                        For jj = 0 To aySyncedItems.Length - 1
                            If Me._SyncCancelRequested Then
                                Me._SyncCancelRequested = False
                                Exit Sub
                            End If

                            For kk = 0 To _allFeeds(ii).Items.Length - 1
                                If aySyncedItems(jj).itemid = _allFeeds(ii).Items(kk).ItemID Then
                                    If newIntDownloadCount < intCountToSync Then
                                        If _allFeeds(ii).Items(kk).SyncDone(Me._deviceID) Then
                                            newIntDownloadCount += 1
                                        Else
                                            If _allFeeds(ii).Items(kk).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.HasEnclosure Then
                                                If Not System.IO.File.Exists(_allFeeds(ii).Items(kk).EnclosureLocalPath) Then
                                                    _allFeeds(ii).Items(kk).EnclosureState = _
                                                        HFInterfaces.ILocalFeedItem.EnclosureStates.HasNotBeenChecked
                                                Else
                                                    ' In the example above, 9 and then 7 are pushed.
                                                    ' Synced item 10 only uses up a slot.
                                                    stackToSync.Push(_allFeeds(ii).Items(kk))
                                                    newIntDownloadCount += 1
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Next

                        ' Enumerating a Stack gives the last item pushed first, so the older
                        ' queued items are sent first: 7 before 9 in the example.
                        For Each lfi In stackToSync
                            If Me.PutFile(lfi, _allFeeds(ii)) Then
                                lfi.SyncDone(Me._deviceID) = True
                                newIntDownloadCount += 1
                            End If
                        Next

                    ' SyncAll: each item's own DoSync flag for this device decides. Items with an
                    ' enclosure that are wanted are added, and unwanted items or items without an
                    ' enclosure are removed if synced.
                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.SyncAll

                        For mm = 0 To _allFeeds(ii).Items.Length - 1
                            If Me._SyncCancelRequested Then
                                Me._SyncCancelRequested = False
                                Exit Sub
                            End If

                            If _allFeeds(ii).Items(mm).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.HasEnclosure Then
                                If _allFeeds(ii).Items(mm).DoSync(Me._deviceID) Then
                                    If Not _allFeeds(ii).Items(mm).SyncDone(Me._deviceID) Then
                                        If Not System.IO.File.Exists(_allFeeds(ii).Items(mm).EnclosureLocalPath) Then
                                            _allFeeds(ii).Items(mm).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.HasNotBeenChecked
                                        Else
                                            _allFeeds(ii).Items(mm).SyncDone(Me._deviceID) = Me.PutFile(_allFeeds(ii).Items(mm), _allFeeds(ii))
                                        End If
                                    End If
                                Else
                                    If _allFeeds(ii).Items(mm).SyncDone(Me._deviceID) Then
                                        Me.RemoveFile(_allFeeds(ii).Items(mm))
                                    End If
                                End If
                            Else
                                ' Also covers synced items whose enclosure state changed since
                                ' they were added.
                                If _allFeeds(ii).Items(mm).SyncDone(Me._deviceID) Then
                                    Me.RemoveFile(_allFeeds(ii).Items(mm))
                                End If
                            End If
                        Next

                End Select
            Next

            Catch ex As Exception
                ' Failures are only written to the console; the host is not told, and the cancel
                ' flag is left as it was.
                Console.WriteLine("sync failure in itunes plugin")
                Console.WriteLine(ex.ToString)
            End Try

        Else
            ' The message uses the name cached from the device row.
            Me._parent.DisplayAlertMessage("It appears that """ & Me._deviceName & """ is not attached. Please check the connection and try again.", "Device Unavailable", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a marked library track has the same title as the file's ID3 title. When
    ''' iTunes is unavailable, no Return runs, so the result is the default False.
    ''' </summary>
    Private Function IsInLibrary(ByVal lfi As HFInterfaces.ILocalFeedItem) As Boolean

        Dim trackCollection As IITTrackCollection

        If Me.IsAvailable() Then

            Dim iTrack As iTunesLib.IITTrack
            Dim comTag As ID3COM.ID3ComTag
            ' The search matches song names only; each hit is then checked for an exact title
            ' match and the marker.
            trackCollection = Me._itApp.LibraryPlaylist.Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldSongNames)

            If Not trackCollection Is Nothing Then
                For Each iTrack In trackCollection
                    comTag = New ID3COM.ID3ComTag
                    comTag.Link(lfi.EnclosureLocalPath)
                    ' The title compared against is read from the ID3 tag of the local file, not
                    ' from the feed.
                    If iTrack.Name = comTag.Title Then
                        If Not iTrack.Comment Is Nothing AndAlso iTrack.Comment.Trim().EndsWith("#hfsync#") Then
                            comTag = Nothing
                            Return True
                        End If
                    End If
                Next
                Return False
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' "none" is the only value that skips re-encoding. Both paths return True only when the track
    ''' is in iTunes afterwards.
    ''' </summary>
    Private Function PutFile(ByVal lfi As HFInterfaces.ILocalFeedItem, ByVal lf As HFInterfaces.ILocalFeed) As Boolean
        If Me._encoding <> "none" Then
            Return Me.ReencodeToDevice(lfi, lf)
        Else
            Return Me.AddFileToDevice(lfi, lf)
        End If
    End Function

    ''' <summary>
    ''' Reads the title from the file's ID3 tag through the ID3COM component. That title is the
    ''' search key used for every library lookup in this class.
    ''' </summary>
    Private Shared Function GetID3Title(ByVal filePath As String) As String

        Dim ID3 As ID3COM.ID3ComTag
        Dim title As String
        ID3 = New ID3COM.ID3ComTagClass
        ID3.Link(filePath)

        title = ID3.Title

        ID3 = Nothing

        Return title

    End Function

#End Region

#Region "Iternal Methods"

    ''' <summary>
    ''' Finds every library track where any field contains the marker. Nothing stands for both no
    ''' hits and a failed search.
    ''' </summary>
    Private Function GetSyncedFilesTrackCollection() As iTunesLib.IITTrackCollection

        Try
            Dim trackCollection As iTunesLib.IITTrackCollection = Me._itApp.LibraryPlaylist.Search("#hfsync#", ITPlaylistSearchField.ITPlaylistSearchFieldAll)
            If Not trackCollection Is Nothing Then

                Return trackCollection
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Deletes marked tracks whose Rating is exactly 20. After any pass that deleted something, the
    ''' search runs again; the loop stops when a pass deletes nothing or the search returns Nothing.
    ''' </summary>
    Private Sub DoDeleteOneStaredFiles()

        Dim trackCollection As iTunesLib.IITTrackCollection
        Dim ii As Integer
        Dim kk As Integer

        If Me.IsAvailable() Then

            trackCollection = Me.GetSyncedFilesTrackCollection()
            ii = 0

            'Make this a loop to get 'em all

            If Not trackCollection Is Nothing Then
                Do

                    ii = 0
                    ' iTunes collections are indexed from 1 to Count.
                    For kk = 1 To trackCollection.Count
                        Try
                            ' An exception on one track is swallowed, so the pass goes on to the
                            ' next track, and a failed delete does not add to the count.
                            If trackCollection.Item(kk).Rating = 20 Then
                                trackCollection.Item(kk).Delete()
                                ii += 1
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                    If ii = 0 Then
                        Exit Do
                    Else
                        trackCollection = Me.GetSyncedFilesTrackCollection()
                        If trackCollection Is Nothing Then
                            Exit Do
                        End If
                    End If
                Loop
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes at most one iTunes track: the first hit whose name equals the file's ID3 title and
    ''' whose comment ends with the marker. Errors are logged, and the item's association with this
    ''' device is dropped in every case.
    ''' </summary>
    Private Sub RemoveFile(ByVal lfi As HFInterfaces.ILocalFeedItem)

        Dim title As String
        Dim trackCollection As IITTrackCollection
        Dim comTag As ID3COM.ID3ComTag
        Dim itTrack As iTunesLib.IITTrack

        Try

            ' With no local path there is no ID3 title to search for, so the item is only unlinked
            ' from this device.
            If lfi.EnclosureLocalPath <> "" Then

                title = GetID3Title(lfi.EnclosureLocalPath)
                ' This search covers all fields, unlike the song-name-only searches in the add
                ' paths.
                trackCollection = Me._itApp.LibraryPlaylist.Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldAll)


                For Each itTrack In trackCollection

                    comTag = New ID3COM.ID3ComTag
                    comTag.Link(lfi.EnclosureLocalPath)

                    If itTrack.Name = comTag.Title Then
                        If Not itTrack.Comment Is Nothing AndAlso itTrack.Comment.Trim().EndsWith("#hfsync#") Then
                            itTrack.Delete()
                            comTag = Nothing
                            Exit For
                        End If
                    End If
                    comTag = Nothing

                Next
            End If

        Catch ex As Exception
            Console.WriteLine("iTunes Device Exception:")
            Console.WriteLine(ex.ToString)
        End Try

        ' Runs even after a failed delete, so the item counts as not synced afterwards.
        lfi.DeleteDeviceAssociation(Me._deviceID)

    End Sub

    ''' <summary>
    ''' Converts the file with the iTunes encoder named by _encoding, tags the result, and adds it
    ''' to a playlist. A marked copy already in a matching format counts as success without
    ''' converting again. The app-wide encoder is swapped in for the conversion and put back at the
    ''' end.
    ''' </summary>
    Private Function ReencodeToDevice(ByVal lfi As HFInterfaces.ILocalFeedItem, ByVal lf As HFInterfaces.ILocalFeed) As Boolean

        Dim blnWasIOComplete As Boolean
        Dim blnFileAlreadyInLibrary As Boolean
        Dim foundEncoder As IITEncoder
        Dim desiredEncoder As IITEncoder
        Dim currentEncoder As IITEncoder

        If Me.IsAvailable() Then

            'set encoder for destination...
            blnWasIOComplete = True

            ' The loop does not stop at a match, so if several encoders share the name, the last
            ' one is used.
            For Each foundEncoder In Me._itApp.Encoders
                If foundEncoder.Name = Me._encoding Then
                    desiredEncoder = foundEncoder
                End If
            Next
            ' An encoding name that iTunes does not offer gives False before any change to iTunes.
            If desiredEncoder Is Nothing Then Return False

            currentEncoder = Nothing

            'check if the current encoder is what we want for compression
            If Me._itApp.CurrentEncoder.Format = desiredEncoder.Format Then

                'do nothing...

            Else

                'Set the encoder to the desired one
                currentEncoder = Me._itApp.CurrentEncoder
                ' The previous encoder is saved first, so it can be restored after the conversion.
                Me._itApp.CurrentEncoder = desiredEncoder

            End If

            ' The check compares the track's Kind text with the encoder's Format through
            ' TrackFormatEqualsRequestedFormat.
            blnFileAlreadyInLibrary = False
            Dim itTrack As iTunesLib.IITTrack
            Dim comTag As ID3COM.ID3ComTag
            ' Only tracks in the library playlist are checked for an existing copy.
            Dim itt As iTunesLib.IITTrackCollection = Me._itApp.LibraryPlaylist.Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldSongNames)

            If Not itt Is Nothing Then
                comTag = New ID3COM.ID3ComTag
                comTag.Link(lfi.EnclosureLocalPath)

                For Each itTrack In itt
                    If itTrack.Name = comTag.Title Then
                        If Not itTrack.Comment Is Nothing AndAlso itTrack.Comment.Trim().EndsWith("#hfsync#") Then
                            ' A marked copy in the wrong format is deleted, so the conversion
                            ' below replaces it rather than leaving two copies.
                            If Me.TrackFormatEqualsRequestedFormat(itTrack.KindAsString, desiredEncoder.Format) Then
                                blnFileAlreadyInLibrary = True
                            Else
                                'Delete it if its not the right format
                                itTrack.Delete()
                            End If
                        End If
                    End If
                Next
            End If

            ' The file is converted only when no marked copy in the right format was found.
            If Not blnFileAlreadyInLibrary Then
                'copy file to itunes library & convert
                Dim iros As iTunesLib.IITConvertOperationStatus = Me._itApp.ConvertFile2(lfi.EnclosureLocalPath)

                ' Polls the status until iTunes finishes the conversion; the converted tracks can
                ' be read only after that.
                Do
                Loop While iros.InProgress

                'add comment to track for identification of this app's tracks in the library
                'This may cause excecptions of it's un-saveable
                Dim itc As iTunesLib.IITTrackCollection
                itc = iros.Tracks

                ' Only the first converted track gets the marker.
                If itc.Item(1).Comment Is Nothing Then
                    itc.Item(1).Comment = "#hfsync#"
                Else
                    If Not itc.Item(1).Comment.EndsWith("#hfsync#") Then
                        ' An existing comment longer than 245 characters is cut to 245, trimmed,
                        ' and then " #hfsync#" is added, so the new comment is at most 254
                        ' characters long.
                        If itc.Item(1).Comment.Length > 245 Then
                            itc.Item(1).Comment = itc.Item(1).Comment.Substring(0, 245)
                        End If
                        itc.Item(1).Comment = itc.Item(1).Comment.Trim & " #hfsync#"
                    End If
                End If

                Try

                    ' An exception while placing the track gives False, but the converted and
                    ' marked track stays in the library.
                    Select Case Me._createPlaylists
                        Case PlaylistOptions.Feed
                            If Me._itApp.LibraryPlaylist.ItemByName(lf.Title) Is Nothing Then
                                Me.CreateDevicePlaylist(lf.Title)
                            End If

                            Dim iot As iTunesLib.IITOperationStatus = Me._itApp.LibrarySource.Playlists.ItemByName(lf.Title).AddFile(itc.Item(1).location)
                            Do
                            Loop While iot.InProgress

                        Case PlaylistOptions.Genre

                            Dim genre As String
                            genre = lf.Genre

                            ' The genre value "!matchfeedtitle!", in any letter case, means the
                            ' playlist is named after the feed title.
                            If genre.ToLower() = "!matchfeedtitle!" Then
                                genre = lf.Title
                            End If

                            If Me._itApp.LibraryPlaylist.ItemByName(genre) Is Nothing Then
                                Me.CreateDevicePlaylist(genre)
                            End If

                            Dim iot As iTunesLib.IITOperationStatus = Me._itApp.LibrarySource.Playlists.ItemByName(genre).AddFile(itc.Item(1).location)
                            Do
                            Loop While iot.InProgress

                        ' None and Group both add the converted file to the main library playlist
                        ' only.
                        Case Else
                            Dim iot As iTunesLib.IITOperationStatus = Me._itApp.LibraryPlaylist.AddFile(itc.Item(1).location)
                            Do
                            Loop While iot.InProgress
                    End Select

                Catch ex As Exception
                    blnWasIOComplete = False
                End Try

            End If
            ' Set only when the encoder was swapped above, so an encoder that already had the
            ' wanted format is left alone.
            If Not currentEncoder Is Nothing Then
                Me._itApp.CurrentEncoder = currentEncoder
            End If

            Return blnWasIOComplete
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Creates a playlist with the given name in the library source. Callers look it up again by
    ''' name rather than using the return value.
    ''' </summary>
    Private Function CreateDevicePlaylist(ByVal nameOfPlaylist As String) As IITPlaylist

        Dim playlist As IITPlaylist = Me._itApp.CreatePlaylistInSource(nameOfPlaylist, Me._itApp.LibrarySource)

        Return playlist

    End Function

    ''' <summary>
    ''' Adds the file as it is. If a marked track with the same ID3 title already exists, the file
    ''' is not added again; the track is only put into the chosen playlist when missing there, and
    ''' the result is True. Otherwise the file is added and the new track marked.
    ''' </summary>
    Private Function AddFileToDevice(ByVal lfi As HFInterfaces.ILocalFeedItem, ByVal lf As HFInterfaces.ILocalFeed) As Boolean

        Dim trackCollection As IITTrackCollection = Nothing
        Dim iros As IITOperationStatus
        Dim itc As IITTrackCollection
        Dim blnWasIOComplete As Boolean

        Try

            ' A failed search leaves trackCollection as Nothing, and the code goes straight to
            ' adding the file.
            trackCollection = Me._itApp.LibraryPlaylist.Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldSongNames)

        Catch
            Console.WriteLine("precheck empty")
        End Try

        Try
            If Not trackCollection Is Nothing Then
                Dim itTrack As iTunesLib.IITTrack
                Dim comTag As ID3COM.ID3ComTag
                comTag = New ID3COM.ID3ComTag
                Try
                    comTag.Link(lfi.EnclosureLocalPath)
                Catch ex As Exception
                End Try


                ' The first matching marked track ends the method with True, even when no playlist
                ' option applies.
                For Each itTrack In trackCollection
                    If itTrack.Name = comTag.Title Then
                        If Not itTrack.Comment Is Nothing AndAlso itTrack.Comment.Trim().EndsWith("#hfsync#") Then

                            Select Case Me.CreatePlaylists
                                Case PlaylistOptions.Feed
                                    If Me._itApp.LibrarySource.Playlists.ItemByName(lf.Title) Is Nothing Then
                                        Me.CreateDevicePlaylist(lf.Title)
                                    End If
                                    ' Playlist membership is checked by track name, so the same
                                    ' track is not added to a playlist twice.
                                    If Me._itApp.LibrarySource.Playlists.ItemByName(lf.Title).Tracks.ItemByName(itTrack.Name) Is Nothing Then
                                        Me._itApp.LibrarySource.Playlists.ItemByName(lf.Title).addtrack(itTrack)
                                    End If
                                Case PlaylistOptions.Genre
                                    Dim genre As String
                                    genre = lf.Genre

                                    If genre.ToLower() = "!matchfeedtitle!" Then
                                        genre = lf.Title
                                    End If
                                    If Me._itApp.LibrarySource.Playlists.ItemByName(genre) Is Nothing Then
                                        Me.CreateDevicePlaylist(genre)
                                    End If
                                    If Me._itApp.LibrarySource.Playlists.ItemByName(genre).Tracks.ItemByName(itTrack.Name) Is Nothing Then
                                        Me._itApp.LibrarySource.Playlists.ItemByName(genre).addtrack(itTrack)
                                    End If

                            End Select

                            Return True

                        End If
                    End If
                Next

                comTag = Nothing
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        ' Try to add the track...

        Try

            ' Same playlist choice as above: the feed title, the genre (or the feed title for
            ' "!matchfeedtitle!"), or else the main library playlist.
            Select Case Me.CreatePlaylists
                Case PlaylistOptions.Feed

                    If Me._itApp.LibrarySource.Playlists.ItemByName(lf.Title) Is Nothing Then
                        Me.CreateDevicePlaylist(lf.Title)
                    End If
                    iros = Me._itApp.LibrarySource.Playlists.ItemByName(lf.Title).addfile(lfi.EnclosureLocalPath)

                Case PlaylistOptions.Genre

                    Dim genre As String
                    genre = lf.Genre

                    If genre.ToLower() = "!matchfeedtitle!" Then
                        genre = lf.Title
                    End If

                    If Me._itApp.LibrarySource.Playlists.ItemByName(genre) Is Nothing Then
                        Me.CreateDevicePlaylist(genre)
                    End If

                    iros = Me._itApp.LibrarySource.Playlists.ItemByName(genre).addfile(lfi.EnclosureLocalPath)

                Case Else

                    iros = Me._itApp.LibraryPlaylist.AddFile(lfi.EnclosureLocalPath)

            End Select

            ' Polls until iTunes finishes adding; iros.Tracks is read only after that.
            Do
            Loop While iros.InProgress

            'add comment to track for identification of this app's tracks in the library
            'This may cause excecptions of it's un-saveable
            'but since this get's deleted anyway, I'm not to worried about
            itc = iros.Tracks
            ' An empty comment is replaced outright here, so the marker gets no leading space.
            If itc.Item(1).Comment Is Nothing OrElse itc.Item(1).Comment = "" Then
                itc.Item(1).Comment = "#hfsync#"
            Else
                If Not itc.Item(1).Comment.EndsWith("#hfsync#") Then
                    ' The same cut as in ReencodeToDevice keeps the marked comment at 254
                    ' characters or less.
                    If itc.Item(1).Comment.Length > 245 Then
                        itc.Item(1).Comment = itc.Item(1).Comment.Substring(0, 245)
                    End If
                    itc.Item(1).Comment = itc.Item(1).Comment.Trim & " #hfsync#"
                End If
            End If
            ' True only after the add and the marker write both succeed. An exception after the
            ' add returns False, even though the track may already be in iTunes.
            blnWasIOComplete = True
        Catch ex As Exception
            Console.WriteLine("file copy failed")
            Console.WriteLine(ex.ToString)
            blnWasIOComplete = False
        End Try

        Return blnWasIOComplete

    End Function

    ''' <summary>
    ''' Maps an iTunes encoder Format to a substring looked for, in any letter case, in the track's
    ''' Kind text. For example "MP3" matches a Kind containing "mpeg". Any other format name matches
    ''' no Case, so the result is the default False.
    ''' </summary>
    Private Function TrackFormatEqualsRequestedFormat(ByVal trackKind As String, ByVal requestedFormat As String) As Boolean

        Select Case requestedFormat

            Case "AAC"
                If trackKind.ToLower.IndexOf("aac") = -1 Then
                    Return False
                Else
                    Return True
                End If

            Case "AIFF"
                If trackKind.ToLower.IndexOf("aiff") = -1 Then
                    Return False
                Else
                    Return True
                End If

            Case "Apple Lossless"
                If trackKind.ToLower.IndexOf("lossless") = -1 Then
                    Return False
                Else
                    Return True
                End If

            Case "MP3"
                If trackKind.ToLower.IndexOf("mpeg") = -1 Then
                    Return False
                Else
                    Return True
                End If

            Case "WAV"
                If trackKind.ToLower.IndexOf("wav") = -1 Then
                    Return False
                Else
                    Return True
                End If

        End Select

    End Function

#End Region

#Region "member fields"

#Region "iTunes SDK Wrapper"

    ''' <summary>
    ''' Set by Initialize and used for every iTunes call. ReleaseITunes only drops the reference.
    ''' </summary>
    Dim _itApp As iTunesLib.iTunesApp

#End Region

#Region "DB DataSource handling"
    ''' <summary>
    ''' The host's shared dataset and devices adapter. Every save goes through the adapter's Update
    ''' on the whole dataset.
    ''' </summary>
    Dim _dsHF As HappyFishDataSource.dsHappyFish
    Dim _taDevices As HappyFishDataSource.dsHappyFishTableAdapters.devicesTableAdapter
#End Region

    ''' <summary>
    ''' The host's feed list, read by Synchronize. Items are changed in place through their SyncDone
    ''' and EnclosureState members.
    ''' </summary>
    Dim _allFeeds As System.Collections.Generic.List(Of HFInterfaces.ILocalFeed)
    ''' <summary>
    ''' Receives the association callbacks and alert messages.
    ''' </summary>
    Public _parent As HFInterfaces.IParent
    ''' <summary>
    ''' The row for this device, bound by FillDeviceInfo. Every setter that saves writes into it.
    ''' </summary>
    Private _drwDevice As HappyFishDataSource.dsHappyFish.devicesRow

    ''' <summary>
    ''' Set to CleanDevice by the constructor.
    ''' </summary>
    Private _deviceTagState As DeviceTagStates
    Private _installationID As String
    Private _isManualSync As Boolean

    Private Enum DeviceTagStates
        CleanDevice
        CreatedNewTag
        CurrentlyAssociated
        AssociatedElsewhere
        IncompletePreviousAssociation
        ErrorState
    End Enum

#Region "Properties shared by a lot of devices"

    ''' <summary>
    ''' Copied from the row by FillDeviceInfo, and passed to every per-device call on feeds, items
    ''' and the parent.
    ''' </summary>
    Private _deviceID As Integer
    Private _deviceTag As String
    Private _deviceName As String
    Private _autoSync As Boolean

    ''' <summary>
    ''' Defaults to "\" when the column is null.
    ''' </summary>
    Private _syncDir As String

#End Region

#Region "Properties not in dataset doubt that they will for iTunesLib"

    ''' <summary>
    ''' These four are kept together in the devicespecificsettings column in the order playlist
    ''' option, delete flag, mirror flag, encoding.
    ''' </summary>
    Private _mirrorDelete As Boolean
    Private _deleteOneStartedFiles As Boolean
    Private _createPlaylists As PlaylistOptions
    Private _encoding As String

#End Region

#End Region

End Class
