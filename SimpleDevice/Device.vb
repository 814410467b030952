' Represents a removable drive or USB player as a sync target for local feed items. It loads its
' settings from one devices row, and every property change writes back to that row and saves the
' dataset. To associate a drive, the user picks a folder; TagDevice reads or writes a hidden
' hf.dat marker ("installationID;tag") at the drive root, and the state it leaves decides whether
' a row is created, reloaded or reported as an error. Synchronize records the drive letter, may
' first run MirrorDeletes, then walks every feed by its sync profile, calling PutFile and
' RemoveFile, which find folders through ConstructDirectoryPath. Initialize must run first to
' supply the dataset, adapter and feeds, and FillDeviceInfo must supply the row before any setter
' is used.
Imports HFInterfaces
Imports HappyFishDataSource
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Data
Imports System.Text
Imports ID3COM


Public Class Device
    Implements IDevice


    ''' <summary>
    ''' Key of the devices row; every per-device lookup on feeds and items (SyncProfileType,
    ''' SyncDone, DoSync) is keyed by it.
    ''' </summary>
    Private _deviceID As Integer
    Private _deviceTag As String
    Private _deviceName As String
    Private _autoSync As Boolean
    ''' <summary>
    ''' The value ":\" stands for the drive root; any other value is appended directly after "X:\"
    ''' when paths are built.
    ''' </summary>
    Private _syncDir As String
    Private _mirrorDelete As Boolean
    Private _subDirectoryOption As SubDirectoryOptions
    Private _createPlaylists As Boolean
    Private _allocation As Integer
    ''' <summary>
    ''' Checked before each item in every sync loop; when set, Synchronize clears it and returns, so
    ''' one request cancels one run.
    ''' </summary>
    Private _SyncCancelRequested As Boolean

    Public _Handle As IntPtr
    ''' <summary>
    ''' Stays Nothing until Synchronize assigns it, and Initialize clears it, so IsAvailable is
    ''' False before the first sync.
    ''' </summary>
    Private _driveLetter As Char
    Private _dsHF As dsHappyFish
    Private _taDevices As dsHappyFishTableAdapters.devicesTableAdapter
    ''' <summary>
    ''' Held by reference from Initialize; Synchronize and MirrorDeletes walk this same list.
    ''' </summary>
    Private _allFeeds As List(Of ILocalFeed)
    Public _parent As IParent
    ''' <summary>
    ''' The row this instance edits; setters write into it, so FillDeviceInfo must have run before
    ''' any setter.
    ''' </summary>
    Private _drwDevice As dsHappyFish.devicesRow

    ''' <summary>
    ''' Output channel of TagDevice, read by the Select Case in AssociateDevice right after the
    ''' call.
    ''' </summary>
    Private _deviceTagState As DeviceTagStates = DeviceTagStates.CleanDevice

    ''' <summary>
    ''' Outcome of inspecting a drive's hf.dat file during association.
    ''' </summary>
    Private Enum DeviceTagStates As Integer
        CleanDevice = 0
        CreatedNewTag = 1
        CurrentlyAssociated = 2
        AssociatedElsewhere = 3
        IncompletePreviousAssociation = 4
        ErrorState = 5
    End Enum

    ''' <summary>
    ''' First token written to hf.dat; comparing it with the file's first token tells this
    ''' installation apart from another.
    ''' </summary>
    Private _installationID As String

    Private _isManualSync As Boolean

    Public ReadOnly Property IsSingleInstanceDevice() As Boolean Implements IDevice.IsSingleInstanceDevice
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property RequiredComponenets() As String() Implements IDevice.RequiredComponenets
        Get
            ' With a bound of 0, VB creates a one-element array.
            Dim retVal(0) As String
            retVal(0) = "No additional components required"
            Return retVal
        End Get
    End Property

    Public ReadOnly Property MenuText() As String Implements IDevice.MenuText
        Get
            Return "USB MP3 Player Or Removable Storage"
        End Get
    End Property

    Public ReadOnly Property DeviceType() As Integer Implements IDevice.DeviceType
        Get
            ' The same value is written to the devicetype column of rows made by
            ' CreateDatabaseRecord.
            Return 1
        End Get
    End Property


    ''' <summary>
    ''' The drive of the last synchronization is there.
    ''' </summary>
    Public ReadOnly Property IsAvailable() As Boolean Implements IDevice.IsAvailable
        Get
            ' Comparing a Char with Nothing tests against the null character, so the result is
            ' True only after a drive letter was set and that drive's root exists.
            Return _driveLetter <> Nothing AndAlso New DirectoryInfo(Path.GetFullPath(_driveLetter & ":\")).Exists
        End Get
    End Property

    Public ReadOnly Property DeviceID() As Integer Implements IDevice.DeviceID
        Get
            Return _deviceID
        End Get
    End Property

    Public ReadOnly Property DeviceTag() As String Implements IDevice.DeviceTag
        Get
            Return _deviceTag
        End Get
    End Property

    Public Property Name() As String Implements IDevice.Name
        Get
            Return _deviceName
        End Get
        Set(ByVal Value As String)
            ' Each setter of a stored column updates the field, then the row, then saves the whole
            ' dataset immediately.
            _deviceName = Value
            _drwDevice.name = Value
            UpdateDeviceDataSource()
        End Set
    End Property

    Public Property AutoSync() As Boolean Implements IDevice.AutoSync
        Get
            Return _autoSync
        End Get
        Set(ByVal Value As Boolean)
            _autoSync = Value
            ' The column holds an integer bit, 1 for True and 0 for False.
            _drwDevice.autosync = BooleanToBit(Value)
            UpdateDeviceDataSource()
        End Set
    End Property

    Public Property SyncDir() As String Implements IDevice.SyncDir
        Get
            Return _syncDir
        End Get
        Set(ByVal Value As String)
            _syncDir = Value
            _drwDevice.syncdir = Value
            UpdateDeviceDataSource()
        End Set
    End Property

    Public Property MirrorDelete() As Boolean
        Get
            Return _mirrorDelete
        End Get
        Set(ByVal Value As Boolean)
            _mirrorDelete = Value
            ' The four device-specific settings share one packed column, so UpdateIntrinsicSetting
            ' rewrites all four on each change.
            UpdateIntrinsicSetting(IntrinsicSettings.MirrorDelete, Value)
        End Set
    End Property

    ''' <summary>
    ''' Only Feed and Genre add a folder level in ConstructDirectoryPath and MirrorDeletes.
    ''' </summary>
    Public Enum SubDirectoryOptions As Integer
        None = 0
        Feed = 1
        Genre = 2
        Group = 3
    End Enum

    Public Property SubDirectoryOption() As SubDirectoryOptions
        Get
            Return _subDirectoryOption
        End Get
        Set(ByVal Value As SubDirectoryOptions)
            _subDirectoryOption = Value
            UpdateIntrinsicSetting(IntrinsicSettings.SubDirectoryOption, Value)
        End Set
    End Property

    Public Property CreatePlaylists() As Boolean
        Get
            Return _createPlaylists
        End Get
        Set(ByVal Value As Boolean)
            _createPlaylists = Value
            UpdateIntrinsicSetting(IntrinsicSettings.CreatePlaylists, Value)
        End Set
    End Property

    Public Property Allocation() As Integer
        Get
            Return _allocation
        End Get
        Set(ByVal Value As Integer)
            _allocation = Value
            UpdateIntrinsicSetting(IntrinsicSettings.Allocation, Value)
        End Set
    End Property

    Public Property SyncCancelRequested() As Boolean Implements IDevice.SyncCancelRequested
        Get
            Return _SyncCancelRequested
        End Get
        Set(ByVal value As Boolean)
            _SyncCancelRequested = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the shared dataset, adapter, feed list and installation id; the drive letter is
    ''' cleared and any pending cancel is dropped.
    ''' </summary>
    Public Sub Initialize(ByVal Parent As IParent, ByRef AllFeeds As List(Of ILocalFeed), ByRef ds As dsHappyFish, ByRef ta As dsHappyFishTableAdapters.devicesTableAdapter, ByVal InstallationID As String) Implements IDevice.Initialize
        _parent = Parent
        _allFeeds = AllFeeds
        _dsHF = ds
        _taDevices = ta
        _installationID = InstallationID
        _driveLetter = Nothing
        _SyncCancelRequested = False
    End Sub

    ''' <summary>
    ''' Copies the row into fields, falling back to defaults for null columns, and keeps the row so
    ''' later setters write back to it.
    ''' </summary>
    Public Sub FillDeviceInfo(ByRef dr As dsHappyFish.devicesRow) Implements IDevice.FillDeviceInfo
        _drwDevice = dr
        With _drwDevice
            _deviceID = .deviceid

            If .IsautosyncNull Then
                _autoSync = False
            Else
                _autoSync = BitToBoolean(.autosync)
            End If

            If .IsdevicetagNull Then
                _deviceTag = ""
            Else
                _deviceTag = .devicetag
            End If

            If .IsnameNull Then
                _deviceName = ""
            Else
                _deviceName = .name
            End If

            If .IssyncdirNull Then
                ' Defaults to the ":\" root marker, the same value ConstructDirectoryPath tests.
                _syncDir = ":" & "\"
            Else
                _syncDir = .syncdir
            End If

            If .IsdevicespecificsettingsNull Then
                _mirrorDelete = False
                ' Nothing assigned to an enum or Integer gives 0, so this is None and 0.
                _subDirectoryOption = Nothing
                _createPlaylists = False
                _allocation = Nothing
            Else
                ' Needs at least four tokens in the order mirror;subdir;playlists;allocation, else
                ' indexing throws; "1;2;0;0" gives mirror delete on, Genre folders, no playlists,
                ' allocation 0.
                Dim tokens() As String = .devicespecificsettings.Split(";"c)
                _mirrorDelete = BitToBoolean(CInt(tokens(0)))
                _subDirectoryOption = CInt(tokens(1))
                _createPlaylists = BitToBoolean(CInt(tokens(2)))
                _allocation = CInt(tokens(3))
            End If
        End With
    End Sub


    ''' <summary>
    ''' Chooses which field UpdateIntrinsicSetting overwrites; these numbers do not match token
    ''' positions in the packed string, where allocation is the fourth token.
    ''' </summary>
    Private Enum IntrinsicSettings As Integer
        Allocation = 0
        MirrorDelete = 1
        SubDirectoryOption = 2
        CreatePlaylists = 3
    End Enum

    ''' <summary>
    ''' Lets the user pick any folder, uses only its drive letter, tags the drive, then acts on the
    ''' resulting tag state, opening the settings dialog after a successful association.
    ''' </summary>
    Public Sub AssociateDevice() Implements IDevice.AssociateDevice
        Dim fb As New System.Windows.Forms.FolderBrowserDialog
        fb.RootFolder = Environment.SpecialFolder.MyComputer
        fb.ShowNewFolderButton = False
        Dim dr As System.Windows.Forms.DialogResult = fb.ShowDialog()

        If dr = Windows.Forms.DialogResult.OK Then
            ' Splitting on ":" keeps the drive letter, e.g. "E:\Music" gives "E"; the rest of the
            ' chosen path is not used.
            Dim folSelectionTokens() As String = Split(fb.SelectedPath, ":")
            Dim tagValue As String
            ' The tick count is only a candidate tag; it is written only when TagDevice creates a
            ' new marker, otherwise the tag already in hf.dat is returned.
            tagValue = TagDevice(folSelectionTokens(0), CStr(Now.Ticks), False)
            Select Case _deviceTagState
                Case DeviceTagStates.CreatedNewTag
                    If CreateDatabaseRecord(tagValue, folSelectionTokens(0)) Then
                        FinishDeviceAssociation()
                    Else
                        MessageBox.Show("An error occured while associating the device.  Please try again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case DeviceTagStates.CurrentlyAssociated
                    ' Doubling single quotes escapes the tag inside the DataTable filter
                    ' expression; the first matching row is loaded.
                    FillDeviceInfo(CType(_dsHF.devices.Select("devicetag = '" & tagValue.Replace("'", "''") & "'"), dsHappyFish.devicesRow())(0))
                    MessageBox.Show("This device is already associated with HappyFish.  Use the Synchronization tab to set up a profile.", "You look familar...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    FinishDeviceAssociation()
                Case DeviceTagStates.AssociatedElsewhere
                    Dim drYN As System.Windows.Forms.DialogResult = MessageBox.Show("It appears this device is associated with another installation of HappyFish.  Would you like to associate the device with this installation of HappyFish." & vbCrLf & "(NOTE: If you continue you will break the previous association.)", "You must thinking of some other HappyFish...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If drYN = Windows.Forms.DialogResult.Yes Then
                        ' Forcing a new tag overwrites the other installation's marker before a
                        ' fresh row is created.
                        tagValue = TagDevice(folSelectionTokens(0), CStr(Now.Ticks), True)
                        If CreateDatabaseRecord(tagValue, folSelectionTokens(0), True) Then
                            FinishDeviceAssociation()
                        Else
                            MessageBox.Show("An error occured while associating the device.  Please try again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                Case DeviceTagStates.IncompletePreviousAssociation
                    ' The marker names this installation but no row carries its tag, so a row is
                    ' created using the tag read from the file.
                    If CreateDatabaseRecord(tagValue, folSelectionTokens(0), True) Then
                        FinishDeviceAssociation()
                    Else
                        MessageBox.Show("An error occured while associating the device.  Please try again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case DeviceTagStates.ErrorState
                    ' TagDevice has already deleted the duplicate rows and hf.dat in this state.
                    MessageBox.Show("Multiple associations exist for this device.  HappyFish has attempted to correct the errors. " & vbCrLf & "You should delete any previously synchronized files from the device and then try to add the device again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case DeviceTagStates.CleanDevice
                    ' TagDevice resets the state to CleanDevice first and every path that returns
                    ' sets another state.
                    MessageBox.Show("Somthing is amiss.  Try that one more time.", "Hmmm...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds a row with default settings "0;0;0;0", saves it, reloads the table and loads the
    ''' stored row into this instance; any exception makes it return False.
    ''' </summary>
    Private Function CreateDatabaseRecord(ByVal DeviceTag As String, ByVal DriveLetter As String, Optional ByVal ForceAssociation As Boolean = False) As Boolean
        Try
            Dim dr As dsHappyFish.devicesRow = _dsHF.devices.NewdevicesRow
            With dr
                .devicetype = DeviceType
                .devicetag = DeviceTag
                ' Picks a name no existing row uses; see GenerateUniqueDeviceName.
                .name = GenerateUniqueDeviceName()
                .autosync = 0
                .syncdir = ":" & "\"
                Dim devicespecificsettings As New System.Text.StringBuilder
                'mirrorDelete
                devicespecificsettings.Append(0)
                devicespecificsettings.Append(";")

                'subDirectoryGrouping
                devicespecificsettings.Append(0)
                devicespecificsettings.Append(";")

                'create playlist
                devicespecificsettings.Append(0)
                devicespecificsettings.Append(";")

                'allocation
                devicespecificsettings.Append(0)

                .devicespecificsettings = devicespecificsettings.ToString
            End With
            _dsHF.devices.AdddevicesRow(dr)
            ' Update writes the new row; the Fill that follows reloads the table from the database
            ' so the row found next carries the stored values, including deviceid.
            _taDevices.Update(_dsHF)
            _taDevices.Fill(_dsHF.devices)

            'fill the device info with the new verion, including the deviceID
            Dim drNew As dsHappyFish.devicesRow() = CType(_dsHF.devices.Select("devicetag = '" & DeviceTag & "'"), dsHappyFish.devicesRow())
            ' The first row with the tag is loaded, which also sets _drwDevice for later setters.
            FillDeviceInfo(drNew(0))
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Tries "MyDevice", then "MyDevice1", "MyDevice2" and so on, rescanning all rows per try; with
    ''' rows named MyDevice and MyDevice1 it returns MyDevice2.
    ''' </summary>
    Private Function GenerateUniqueDeviceName() As String
        Dim loopAgain As Boolean
        Dim counter As Integer = 0
        Dim retName As String = "MyDevice"
        Do
            ' True means no clash was found on this pass, which ends the loop.
            loopAgain = True
            For Each dr As dsHappyFish.devicesRow In _dsHF.devices
                If dr.name = retName Then
                    loopAgain = False
                End If
            Next
            If Not loopAgain Then
                counter += 1
                retName = "MyDevice" & CStr(counter)
            End If
        Loop Until loopAgain
        Return retName
    End Function

    Private Sub FinishDeviceAssociation()

        ' Opens the settings dialog in adding-new-device mode.
        ShowSettingsDialog(True)
    End Sub

    Public Sub ShowSettingsDialog() Implements IDevice.ShowSettingsDialog
        Dim settingsPanel As New DevicesPanel(Me)
        settingsPanel.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as the parameterless overload but passes the new-device flag to the panel; both dialogs
    ''' are modal.
    ''' </summary>
    Public Sub ShowSettingsDialog(ByVal AddingNewDevice As Boolean)
        Dim settingsPanel As New DevicesPanel(Me, AddingNewDevice)
        settingsPanel.ShowDialog()
    End Sub

    ''' <summary>
    ''' Inspects X:\hf.dat, sets _deviceTagState and returns the tag now in the file, the tag read
    ''' from it, or Nothing after duplicate rows were cleared.
    ''' </summary>
    Private Function TagDevice(ByVal DriveLetter As String, ByVal DeviceTag As String, ByVal ForceNewTag As Boolean) As String
        _deviceTagState = DeviceTagStates.CleanDevice
        Dim fi As New System.IO.FileInfo(DriveLetter & ":\hf.dat")
        If fi.Exists Then
            If ForceNewTag OrElse Not IO.File.ReadAllText(fi.FullName).Contains(";") Then
                _deviceTagState = DeviceTagStates.CreatedNewTag
                'this is a forced re-association of the device, or a file without the ";" separator, so overwrite the file with a new tag
                Dim sw As New System.IO.StreamWriter(fi.OpenWrite())
                ' The marker is hidden so it does not show among the user's files.
                fi.Attributes = IO.FileAttributes.Hidden
                sw.Write(_installationID & ";" & DeviceTag)
                sw.Close()
                Return DeviceTag
            Else
                Dim sr As System.IO.StreamReader = fi.OpenText
                Dim fileFirstLine As String = sr.ReadLine
                sr.Close()
                ' Only the first line is read; a file without the ";" separator was overwritten
                ' above.
                Dim tokens() As String = fileFirstLine.Split(";"c)
                ' The first token is the installation id and the second is the tag; rows are
                ' looked up by that tag.
                If tokens(0) = _installationID Then
                    Dim devicerows() As dsHappyFish.devicesRow = CType(_dsHF.devices.Select("devicetag = '" & tokens(1) & "'"), dsHappyFish.devicesRow())
                    If devicerows.Length = 0 Then
                        _deviceTagState = DeviceTagStates.IncompletePreviousAssociation
                    ElseIf devicerows.Length = 1 Then
                        _deviceTagState = DeviceTagStates.CurrentlyAssociated
                    Else

                        ' More than one row shares the tag: all of them are deleted, saved and
                        ' reloaded, and the marker is removed, so the next attempt treats the
                        ' drive as new.
                        Dim odr As dsHappyFish.devicesRow
                        For Each odr In devicerows
                            odr.Delete()
                        Next
                        _taDevices.Update(_dsHF)
                        _taDevices.Fill(_dsHF.devices)

                        fi.Delete()
                        _deviceTagState = DeviceTagStates.ErrorState
                        Return Nothing
                    End If
                Else
                    ' The marker comes from another installation; its tag is returned but
                    ' AssociateDevice retags if the user agrees.
                    _deviceTagState = DeviceTagStates.AssociatedElsewhere
                End If
                Return tokens(1)
            End If
        Else
            'This is the first time the device is being associtated with the system 
            _deviceTagState = DeviceTagStates.CreatedNewTag
            Dim sw As New System.IO.StreamWriter(fi.OpenWrite())
            IO.File.SetAttributes(fi.FullName, IO.FileAttributes.Hidden)
            sw.Write(_installationID & ";" & DeviceTag)
            sw.Close()

            Return DeviceTag
        End If
    End Function

    Public Sub DisassociateDevice() Implements IDevice.DisassociateDevice
        ' The parent receives the id and performs the disassociation.
        _parent.DissassociateDevice(_deviceID)
    End Sub

    Private Function BooleanToBit(ByVal value As Boolean) As Integer
        If value Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Private Function BitToBoolean(ByVal value As Integer) As Boolean
        ' Any nonzero value counts as True, e.g. 2 gives True.
        If value = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Stores one setting, then re-packs all four fields in the order FillDeviceInfo splits them
    ''' and saves; MirrorDelete True, Genre, no playlists and allocation 50 give "1;2;0;50".
    ''' </summary>
    Private Sub UpdateIntrinsicSetting(ByVal Setting As IntrinsicSettings, ByVal Value As Object)
        Select Case Setting
            Case SimpleDevice.Device.IntrinsicSettings.Allocation
                _allocation = CInt(Value)
            Case SimpleDevice.Device.IntrinsicSettings.CreatePlaylists
                _createPlaylists = CBool(Value)
            Case SimpleDevice.Device.IntrinsicSettings.MirrorDelete
                _mirrorDelete = CBool(Value)
            Case SimpleDevice.Device.IntrinsicSettings.SubDirectoryOption
                _subDirectoryOption = CType(CInt(Value), SubDirectoryOptions)
        End Select

        Dim devicespecificsettings As New System.Text.StringBuilder

        devicespecificsettings.Append(BooleanToBit(_mirrorDelete))
        devicespecificsettings.Append(";")

        devicespecificsettings.Append(CInt(_subDirectoryOption))
        devicespecificsettings.Append(";")

        devicespecificsettings.Append(BooleanToBit(_createPlaylists))
        devicespecificsettings.Append(";")

        devicespecificsettings.Append(_allocation)

        _drwDevice.devicespecificsettings = devicespecificsettings.ToString

        UpdateDeviceDataSource()
    End Sub

    Private Sub UpdateDeviceDataSource()
        ' Saves all pending changes in the dataset, not only this device's row.
        _taDevices.Update(_dsHF)
    End Sub

    ''' <summary>
    ''' Returns the target folder with a trailing "\"; drive E, syncdir "Podcasts" and Feed with
    ''' title "A/B: C" give "E:\Podcasts\AB C\", while syncdir ":\" with None gives "E:\".
    ''' </summary>
    Private Function ConstructDirectoryPath(ByVal FeedTitle As String, ByVal lfi As ILocalFeedItem) As String
        Dim dPath As String
        ' A full path: on Windows "E:\" stays as it is; under Mono with MONO_IOMAP=all it is then the
        ' folder E: in the working folder (a relative "E:\..." is not found there).
        dPath = Path.GetFullPath(_driveLetter & ":" & "\")
        Dim delimiter As String
        ' At the root no separator is needed after "E:\"; otherwise the sync folder needs one
        ' before the next segment.
        If _syncDir = ":\" Then
            delimiter = ""
        Else
            delimiter = "\"
            dPath += _syncDir
        End If

        Select Case SubDirectoryOption
            Case SubDirectoryOptions.Feed
                dPath += delimiter & CleanPathSegment(FeedTitle)
                delimiter = "\"
            Case SubDirectoryOptions.Genre
                ' The genre comes from the ID3 tag of the local copy; when it is Nothing no genre
                ' folder is added.
                Dim genre As String = GetID3Genre(lfi.EnclosureLocalPath)
                If Not genre Is Nothing Then
                    dPath += delimiter & CleanPathSegment(genre)
                    delimiter = "\"
                End If
        End Select
        Return dPath & delimiter
    End Function

    ''' <summary>
    ''' Copies and removes enclosures on the connected drive according to each feed's profile for
    ''' this device; cancelling returns at the next item check.
    ''' </summary>
    Public Sub Synchronize(ByVal cdArgs As IConnectedDeviceArgs, ByVal DefaultSyncItemCount As Integer) Implements IDevice.Synchronize
        _driveLetter = cdArgs.DriveLetter
        _isManualSync = cdArgs.IsManualSync

        Try
            ' Mirror deletes run before any copying; their errors are only written to the console
            ' so syncing goes on.
            If _mirrorDelete Then MirrorDeletes()
        Catch ex As Exception
            Console.WriteLine("mirrored delete failed, simple device, line 575")
            Console.WriteLine(ex.ToString)
        End Try

        ' The drive root is checked once here, not again before each file.
        Dim di As New DirectoryInfo(Path.GetFullPath(CStr(cdArgs.DriveLetter) & ":\"))
        If di.Exists Then
            For index As Integer = 0 To _allFeeds.Count - 1
                Select Case _allFeeds(index).SyncProfileType(_deviceID)
                    ' A feed set to NoSync has every previously synced enclosure removed from the
                    ' device.
                    Case ILocalFeed.SyncProfileTypes.NoSync

                        'Ya ya, this is fairly inefficent.  No reason to sync files and then delete...
                        'but heck, this way a possible alternative feature comes to mind.

                        For itemIndex As Integer = 0 To _allFeeds(index).Items.Length - 1
                            If _SyncCancelRequested Then
                                _SyncCancelRequested = False
                                Return
                            End If

                            'no point in checking for records where the enclosureFileName is Nothing
                            If _allFeeds(index).Items(itemIndex).EnclosureState <> ILocalFeedItem.EnclosureStates.NotApplicable Then
                                If _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) Then
                                    Console.WriteLine("Removing file: " & _allFeeds(index).Items(itemIndex).EnclosureFileName)
                                    RemoveFile(ConstructDirectoryPath(_allFeeds(index).Title, _allFeeds(index).Items(itemIndex)), _allFeeds(index).Items(itemIndex))
                                End If
                            End If
                        Next

                    ' SyncDone takes PutFile's result, so a failed copy leaves it False and is
                    ' tried again on the next run.
                    Case ILocalFeed.SyncProfileTypes.All

                        For itemIndex As Integer = 0 To _allFeeds(index).Items.Length - 1
                            If _SyncCancelRequested Then
                                _SyncCancelRequested = False
                                Return
                            End If

                            'If feed is All, then we don't need to check for ItemDoSync... we sync everything
                            If _allFeeds(index).Items(itemIndex).EnclosureState = ILocalFeedItem.EnclosureStates.AvailableForSync Then
                                If Not _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) Then
                                    _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) = PutFile(_allFeeds(index).Items(itemIndex), _allFeeds(index).Title)
                                End If
                            End If
                        Next

                    ' Keeps the newest iCount items on the device using two passes over items
                    ' ordered by descending itemID, matched to this feed's items by ItemID.
                    Case ILocalFeed.SyncProfileTypes.MostRecent

                        Dim iCount As Integer = _allFeeds(index).SyncRecentCount(_deviceID)
                        Dim putCount As Integer

                        'get the items whose enclosure is not NotApplicable, newest first
                        Dim orderedItems As dsHappyFish.itemsRow() = _dsHF.items.Select("enclosureState <> '" & CStr(ILocalFeedItem.EnclosureStates.NotApplicable) & "'", "itemID DESC")
                        ' -1 means the feed has no count of its own, so the caller's default is
                        ' used.
                        If iCount = -1 Then
                            iCount = DefaultSyncItemCount
                        End If
                        putCount = 0

                        'remove all the items that are suposed to be sync'ed but should no longer be on the device.
                        For oItemIndex As Integer = 0 To orderedItems.Length - 1
                            If _SyncCancelRequested Then
                                _SyncCancelRequested = False
                                Return
                            End If
                            For itemIndex As Integer = 0 To _allFeeds(index).Items.Length - 1
                                If orderedItems(oItemIndex).itemid = _allFeeds(index).Items(itemIndex).ItemID Then
                                    If putCount < iCount Then
                                        If _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) Then
                                            putCount += 1
                                        ElseIf _allFeeds(index).Items(itemIndex).EnclosureState = ILocalFeedItem.EnclosureStates.AvailableForSync Then
                                            putCount += 1
                                        End If
                                    Else
                                        If _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) Then
                                            RemoveFile(ConstructDirectoryPath(_allFeeds(index).Title, _allFeeds(index).Items(itemIndex)), _allFeeds(index).Items(itemIndex))
                                        End If
                                    End If
                                End If
                            Next
                        Next

                        'put all the items that are suposed to be sync'ed but are not currently on the device.
                        'Note that if we have already put the max items, then no files should get written, we just pass through the list
                        'incase we still have to remove older files from the device.
                        putCount = 0
                        For oItemIndex As Integer = 0 To orderedItems.Length - 1
                            If _SyncCancelRequested Then
                                _SyncCancelRequested = False
                                Return
                            End If
                            For itemIndex As Integer = 0 To _allFeeds(index).Items.Length - 1
                                If orderedItems(oItemIndex).itemid = _allFeeds(index).Items(itemIndex).ItemID Then
                                    If putCount < iCount Then
                                        If _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) Then
                                            putCount += 1
                                        ElseIf _allFeeds(index).Items(itemIndex).EnclosureState = ILocalFeedItem.EnclosureStates.AvailableForSync Then
                                            If PutFile(_allFeeds(index).Items(itemIndex), _allFeeds(index).Title) Then
                                                _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) = True
                                                putCount += 1
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Next

                    ' Items marked for sync and not yet copied are put; synced items no longer
                    ' marked are removed; only AvailableForSync items are looked at.
                    Case ILocalFeed.SyncProfileTypes.Manual

                        For itemIndex As Integer = 0 To _allFeeds(index).Items.Length - 1
                            If _SyncCancelRequested Then
                                _SyncCancelRequested = False
                                Return
                            End If
                            If _allFeeds(index).Items(itemIndex).EnclosureState = ILocalFeedItem.EnclosureStates.AvailableForSync Then
                                If _allFeeds(index).Items(itemIndex).DoSync(_deviceID) Then
                                    If Not _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) Then
                                        _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) = PutFile(_allFeeds(index).Items(itemIndex), _allFeeds(index).Title)
                                    End If
                                ElseIf Not _allFeeds(index).Items(itemIndex).DoSync(_deviceID) Then
                                    If _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) Then
                                        Console.WriteLine("Removing file: " & _allFeeds(index).Items(itemIndex).EnclosureFileName)
                                        RemoveFile(ConstructDirectoryPath(_allFeeds(index).Title, _allFeeds(index).Items(itemIndex)), _allFeeds(index).Items(itemIndex))
                                    End If
                                End If
                            End If
                        Next

                End Select
            Next

        Else 'device is not found
            ' The drive root vanished after the connection was reported.
            MessageBox.Show("Device connection lost.", "Connection Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Reads the Title frame through the ID3 COM tag; an empty path returns Nothing without
    ''' touching the library.
    ''' </summary>
    Private Function GetID3Title(ByVal FilePath As String) As String
        If FilePath <> "" Then
            Dim id3Tag As ID3ComTag = New ID3ComTagClass
            id3Tag.Link(FilePath)
            Dim Title As String
            Title = id3Tag.Title
            id3Tag = Nothing
            Return Title
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Same as GetID3Title but reads the Genre; an empty path returns Nothing.
    ''' </summary>
    Private Function GetID3Genre(ByVal FilePath As String) As String
        If FilePath <> "" Then
            Dim id3Tag As ID3ComTag = New ID3ComTagClass
            id3Tag.Link(FilePath)
            Dim Genre As String
            Genre = id3Tag.Genre
            id3Tag = Nothing
            Return Genre
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Strips the nine characters Windows forbids in file names so a title or genre can serve as
    ''' one folder name, e.g. "News: Today?" becomes "News Today".
    ''' </summary>
    Private Function CleanPathSegment(ByVal segment As String) As String
        segment = segment.Replace("\", "")
        segment = segment.Replace("/", "")
        segment = segment.Replace(":", "")
        segment = segment.Replace("*", "")
        segment = segment.Replace("?", "")
        segment = segment.Replace("""", "")
        segment = segment.Replace("<", "")
        segment = segment.Replace(">", "")
        segment = segment.Replace("|", "")
        Return segment
    End Function

    ''' <summary>
    ''' Returns True when the target already exists or the copy succeeds, and False when the item is
    ''' not available or any step throws.
    ''' </summary>
    Private Function PutFile(ByVal lfi As ILocalFeedItem, ByVal FeedTitle As String) As Boolean
        Dim dPath As String = ConstructDirectoryPath(FeedTitle, lfi)
        If lfi.EnclosureState = ILocalFeedItem.EnclosureStates.AvailableForSync Then
            Try
                Dim dirInfo As New DirectoryInfo(dPath)
                ' Creates the whole folder chain, including the sync folder and any feed or genre
                ' level.
                If Not dirInfo.Exists Then
                    dirInfo.Create()
                End If
                Dim targetFile As New FileInfo(dPath & lfi.EnclosureFileName)
                ' A file of the same name counts as already synced; it is not compared or
                ' overwritten.
                If targetFile.Exists Then
                    Return True
                End If

                FileIO.FileSystem.CopyFile(lfi.EnclosureLocalPath, dPath & lfi.EnclosureFileName)
                'copy was successfull
                Return True
            Catch ex As Exception

            End Try
        Else
            Return False
        End If
        Return False
    End Function

    Private Sub RemoveFile(ByVal DirectoryPath As String, ByVal lfi As ILocalFeedItem)
        ' The association is cleared even when the file is no longer on the drive.
        Dim targetFile As New FileInfo(DirectoryPath & lfi.EnclosureFileName)
        If targetFile.Exists Then
            targetFile.Delete()
        End If
        lfi.DeleteDeviceAssociation(_deviceID)

        Dim di2 As New DirectoryInfo(DirectoryPath)
        If di2.Exists Then
            ' Only the item's own folder is deleted when it ends up empty; parent folders are left
            ' in place.
            If di2.GetFiles.Length = 0 AndAlso di2.GetDirectories.Length = 0 Then di2.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Finds items marked as synced whose file is missing from the drive, and deletes their
    ''' enclosures from the library as well.
    ''' </summary>
    Private Sub MirrorDeletes()
        'step 1, get list of all items that have been synced to this device and are not NotApplicable
        'stap 2, make the same list, except compare to device, if file exists on device, then remove it from the list
        'stap 3, delete the enclosures of all items in the remaining list from the library

        Dim mirroredDeleteEnclosures As New List(Of ILocalFeedItem)

        For index As Integer = 0 To _allFeeds.Count - 1
            Dim potentialDeletes As New List(Of ILocalFeedItem)
            For itemIndex As Integer = 0 To _allFeeds(index).Items.Length - 1
                If _allFeeds(index).Items(itemIndex).EnclosureState <> ILocalFeedItem.EnclosureStates.NotApplicable AndAlso _allFeeds(index).Items(itemIndex).SyncDone(_deviceID) = True Then
                    potentialDeletes.Add(_allFeeds(index).Items(itemIndex))
                End If
            Next
            For Each potentialDelete As ILocalFeedItem In potentialDeletes
                Try
                    ' Rebuilds the same path as ConstructDirectoryPath, so both must be changed
                    ' together; dPath & delimiter equals its result.
                    Dim dPath As String = Path.GetFullPath(CStr(_driveLetter) & ":" & "\")
                    Dim delimiter As String
                    If _syncDir = ":\" Then
                        delimiter = ""
                    Else
                        delimiter = "\"
                        dPath += _syncDir
                    End If

                    Select Case SubDirectoryOption
                        Case SubDirectoryOptions.Feed
                            dPath += delimiter & CleanPathSegment(_allFeeds(index).Title)
                            delimiter = "\"
                        Case SubDirectoryOptions.Genre
                            ' If reading the tag throws, the Catch below skips this item, so its
                            ' enclosure is not deleted.
                            Dim genre As String = GetID3Genre(potentialDelete.EnclosureLocalPath)
                            If Not genre Is Nothing Then
                                dPath += delimiter & CleanPathSegment(genre)
                                delimiter = "\"
                            End If
                    End Select

                    Dim fi As New FileInfo(dPath & delimiter & potentialDelete.EnclosureFileName)
                    If Not fi.Exists Then
                        mirroredDeleteEnclosures.Add(potentialDelete)
                    End If
                Catch ex As Exception
                End Try
            Next
        Next

        ' Deletions run after all feeds are scanned, so the item lists are not changed while being
        ' walked; the parent is told about each one.
        For Each lfi As ILocalFeedItem In mirroredDeleteEnclosures
            lfi.DeleteEnclosure(ILocalFeedItem.DeleteEnclosureActions.PerformingMirroredDeleteSync)
            lfi.HFComment = "Enclosue deleted from device and mirrored to library."
            _parent.ShowMirroredDeleteResults(lfi)
        Next

    End Sub

End Class
