' Syncs downloaded podcast feed items onto an iPod through the iTunes COM application, and
' registers iPods with the HappyFish database. Initialize must run first: it starts iTunes and
' keeps the shared dataset, devices adapter and feed list. FillDeviceInfo then binds one devices
' row, whose columns and ';'-packed settings back the properties, and the name and settings
' setters write straight back through the adapter. AssociateDevice finds unknown iPod sources in
' iTunes, maps each to a drive by WMI volume label, writes a hidden hf.dat tag file there and
' creates the database row. Synchronize walks each feed under its per-device profile, copying with
' PutFile and removing with RemoveFile; tracks this code adds carry "#hfsync#" at the end of their
' comment, which is how later searches recognise them.
Imports System.Management
Imports System.IO
Imports System.Text
Imports iTunesLib
Imports ID3COM

''' <summary>
''' Implements the host's IDevice contract for an iPod. Once FillDeviceInfo has bound a devices row,
''' an instance stands for that row and for the iTunes source whose name equals _deviceName.
''' </summary>
Public Class Device
    Implements HFInterfaces.IDevice

    ''' <summary>
    ''' The numeric values (None 0, Feed 1, Genre 2, Group 3) are what the first field of
    ''' devicespecificsettings stores. When copying, Feed files go into a playlist named after the
    ''' feed and Genre files into one named after the feed's genre. Group has no branch of its own,
    ''' so its files land in the device-named playlist like None.
    ''' </summary>
    Public Enum PlaylistOptions
        None
        Feed
        Genre
        Group
    End Enum

    ''' <summary>
    ''' Picks which field UpdateIntrinsicSetting overwrites before it re-serializes all four
    ''' settings.
    ''' </summary>
    Private Enum IntrinsicSettings
        CreatePlaylists
        DeleteOneStartedFiles
        MirrorDelete
        Encoding
    End Enum

    ''' <summary>
    ''' Outcome of the last TagDevice call, read by AssociateDeviceSecondPhase to decide what to do
    ''' with the drive; TagDevice resets it to CleanDevice on entry.
    ''' </summary>
    Private Enum DeviceTagStates
        CleanDevice
        CreatedNewTag
        CurrentlyAssociated
        AssociatedElsewhere
        IncompletePreviousAssociation
        ErrorState
    End Enum

    Private _deviceID As Integer
    ''' <summary>
    ''' Tag value from the devices row; for a freshly tagged drive it is the Now.Ticks string that
    ''' is also written after the ';' in hf.dat.
    ''' </summary>
    Private _deviceTag As String
    Private _deviceName As String
    Private _autoSync As Boolean
    ''' <summary>
    ''' Read from the row, or "\" when the column is null; rows created by CreateDatabaseRecord
    ''' store ":\".
    ''' </summary>
    Private _syncDir As String
    Private _mirrorDelete As Boolean
    Private _deleteOneStartedFiles As Boolean
    Private _createPlaylists As PlaylistOptions
    Private _encoding As String
    ''' <summary>
    ''' Set from outside while Synchronize runs. Each item loop checks it, clears it back to False
    ''' and returns, so one request stops exactly one sync pass.
    ''' </summary>
    Private _SyncCancelRequested As Boolean
    ''' <summary>
    ''' iTunes COM application created by Initialize; every availability check, search, copy and
    ''' playlist call goes through it, so Initialize must come before them.
    ''' </summary>
    Private _itApp As iTunesApp
    Private _dsHF As HappyFishDataSource.dsHappyFish
    Private _taDevices As HappyFishDataSource.dsHappyFishTableAdapters.devicesTableAdapter
    Private _allFeeds As List(Of HFInterfaces.ILocalFeed)
    Public _parent As HFInterfaces.IParent
    Private _driveLetter As Char
    ''' <summary>
    ''' Row bound by FillDeviceInfo; the Name, AutoSync, SyncDir and settings setters write into it
    ''' and then save through _taDevices, so they need FillDeviceInfo to have run first.
    ''' </summary>
    Private _drwDevice As HappyFishDataSource.dsHappyFish.devicesRow
    Private _deviceTagState As DeviceTagStates = DeviceTagStates.CleanDevice
    ''' <summary>
    ''' Identifier of this installation, written before the ';' in hf.dat and compared on later
    ''' reads to tell this installation's tags from another's.
    ''' </summary>
    Private _installationID As String
    Private _isManualSync As Boolean
    ''' <summary>
    ''' True while Synchronize is re-entered from RetrySync, so an unavailable device on that call
    ''' raises an alert instead of another retry.
    ''' </summary>
    Private _isSecondAttemptToSync As Boolean = False

    Public ReadOnly Property IsSingleInstanceDevice() As Boolean Implements HFInterfaces.IDevice.IsSingleInstanceDevice
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Three display strings naming what the plugin needs; nothing here checks that they are
    ''' present.
    ''' </summary>
    Public ReadOnly Property RequiredComponenets() As String() Implements HFInterfaces.IDevice.RequiredComponenets
        Get
            Dim l(2) As String
            l(0) = "iTunes Application"
            l(1) = "iPodDevice.dll (in plugin folder)"
            l(2) = "Interop.iTunesLib.dll (in plugin folder)"
            Return l
        End Get
    End Property
    Public ReadOnly Property MenuText() As String Implements HFInterfaces.IDevice.MenuText
        Get
            Return "iPod"
        End Get
    End Property
    ''' <summary>
    ''' Also written to the devicetype column of every row that CreateDatabaseRecord adds.
    ''' </summary>
    Public ReadOnly Property DeviceType() As Integer Implements HFInterfaces.IDevice.DeviceType
        Get
            Return 2
        End Get
    End Property
    ''' <summary>
    ''' Looks the device up among the iTunes sources by its stored name, so a Name value that no
    ''' longer matches the iPod's name in iTunes makes it report unavailable.
    ''' </summary>
    Public ReadOnly Property IsAvailable() As Boolean Implements HFInterfaces.IDevice.IsAvailable
        Get
            Dim itSource As IITSource = _itApp.Sources.ItemByName(_deviceName)
            Return Not IsNothing(itSource)
        End Get
    End Property
    Public ReadOnly Property DeviceID() As Integer Implements HFInterfaces.IDevice.DeviceID
        Get
            Return _deviceID
        End Get
    End Property
    Public ReadOnly Property DeviceTag() As String Implements HFInterfaces.IDevice.DeviceTag
        Get
            Return _deviceTag
        End Get
    End Property

    ''' <summary>
    ''' Setting the name updates both the field and the bound row and saves at once. IsAvailable and
    ''' every iTunes lookup use this name, including the lookup of the device-named playlist that
    ''' holds synced tracks.
    ''' </summary>
    Public Property Name() As String Implements HFInterfaces.IDevice.Name
        Get
            Return _deviceName
        End Get
        Set(ByVal Value As String)
            _deviceName = Value
            _drwDevice.name = Value
            UpdateDeviceDataSource()
        End Set
    End Property

    ''' <summary>
    ''' Stored in the row as 1 or 0 via BooleanToBit and saved immediately.
    ''' </summary>
    Public Property AutoSync() As Boolean Implements HFInterfaces.IDevice.AutoSync
        Get
            Return _autoSync
        End Get
        Set(ByVal Value As Boolean)
            _autoSync = Value
            _drwDevice.autosync = BooleanToBit(Value)
            UpdateDeviceDataSource()
        End Set
    End Property

    Public Property SyncDir() As String Implements HFInterfaces.IDevice.SyncDir
        Get
            Return _syncDir
        End Get
        Set(ByVal Value As String)
            _syncDir = Value
            _drwDevice.syncdir = Value
            UpdateDeviceDataSource()
        End Set
    End Property

    ''' <summary>
    ''' Persisted as the third settings field through UpdateIntrinsicSetting.
    ''' </summary>
    Public Property MirrorDelete() As Boolean
        Get
            Return _mirrorDelete
        End Get
        Set(ByVal value As Boolean)
            _mirrorDelete = value
            UpdateIntrinsicSetting(IntrinsicSettings.MirrorDelete, value)
        End Set
    End Property
    ''' <summary>
    ''' Second settings field; when True, Synchronize first runs DoDeleteOneStaredFiles, which
    ''' deletes marked device tracks rated 20.
    ''' </summary>
    Public Property DeleteOneStaredFiles() As Boolean
        Get
            Return _deleteOneStartedFiles
        End Get
        Set(ByVal value As Boolean)
            _deleteOneStartedFiles = value
            UpdateIntrinsicSetting(IntrinsicSettings.DeleteOneStartedFiles, value)
        End Set
    End Property

    Public Property CreatePlaylists() As PlaylistOptions
        Get
            Return _createPlaylists
        End Get
        Set(ByVal value As PlaylistOptions)
            _createPlaylists = value
            UpdateIntrinsicSetting(IntrinsicSettings.CreatePlaylists, value)
        End Set
    End Property

    ''' <summary>
    ''' Name of an iTunes encoder, or "none". PutFile copies files unchanged for "none" and
    ''' otherwise converts them with the encoder whose Name equals this string.
    ''' </summary>
    Public Property Encoding() As String
        Get
            Return _encoding
        End Get
        Set(ByVal Value As String)
            _encoding = Value
            UpdateIntrinsicSetting(IntrinsicSettings.Encoding, Value)
        End Set
    End Property

    Public Property SyncCancelRequested() As Boolean Implements HFInterfaces.IDevice.SyncCancelRequested
        Get
            Return _SyncCancelRequested
        End Get
        Set(ByVal value As Boolean)
            _SyncCancelRequested = value
        End Set
    End Property

    ''' <summary>
    ''' Must be called before any other member that touches iTunes or the database. It creates the
    ''' iTunes COM application and keeps the host's dataset, devices adapter and feed list, so this
    ''' object works on the same shared instances. It also clears any pending cancel request.
    ''' </summary>
    Public Sub Initialize( _
        ByVal Parent As HFInterfaces.IParent, _
        ByRef AllFeeds As System.Collections.Generic.List(Of HFInterfaces.ILocalFeed), _
        ByRef ds As HappyFishDataSource.dsHappyFish, _
        ByRef ta As HappyFishDataSource.dsHappyFishTableAdapters.devicesTableAdapter, _
        ByVal InstallationID As String) Implements HFInterfaces.IDevice.Initialize

        ' Creating iTunesAppClass starts iTunes or connects to the instance already running.
        _itApp = New iTunesAppClass
        _dsHF = ds
        _taDevices = ta
        _allFeeds = AllFeeds
        _parent = Parent
        _installationID = InstallationID
        _SyncCancelRequested = False

    End Sub

    ''' <summary>
    ''' Binds the given row and copies its columns into fields, replacing nulls with defaults. The
    ''' settings column packs four ';'-separated fields: playlist option, delete-one-star flag,
    ''' mirror-delete flag and encoder name. For example, "1;0;1;none" gives Feed, False, True and
    ''' "none"; a string with fewer than four fields makes the indexing throw.
    ''' </summary>
    Public Sub FillDeviceInfo(ByRef dr As HappyFishDataSource.dsHappyFish.devicesRow) Implements HFInterfaces.IDevice.FillDeviceInfo
        _drwDevice = dr
        With _drwDevice
            _deviceID = .deviceid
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

            If .IsautosyncNull Then
                _autoSync = False
            Else
                _autoSync = BitToBoolean(.autosync)
            End If

            If .IssyncdirNull Then
                _syncDir = "\"
            Else
                _syncDir = .syncdir
            End If

            ' A null settings column falls back to the same values that CreateDatabaseRecord
            ' writes for new rows.
            If .IsdevicespecificsettingsNull Then
                Console.WriteLine("is null")
                _createPlaylists = PlaylistOptions.None
                _deleteOneStartedFiles = False
                _mirrorDelete = False
                _encoding = "none"
            Else
                Dim s() As String = .devicespecificsettings.Split(";")
                _createPlaylists = CInt(s(0))
                _deleteOneStartedFiles = BitToBoolean(CInt(s(1)))
                _mirrorDelete = BitToBoolean(CInt(s(2)))
                _encoding = s(3)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Registers connected iPods that the database does not know yet. Each iTunes source of kind
    ''' iPod is collected by name. Names that match no row are linked to a drive by comparing WMI
    ''' logical-disk volume labels, case-insensitively, with the first 11 characters of the iPod
    ''' name, and each match goes through AssociateDeviceSecondPhase. The closing message appears
    ''' only when no call reported a new record.
    ''' </summary>
    Public Sub AssociateDevice() Implements HFInterfaces.IDevice.AssociateDevice
        Dim potentialConnectedDevices As New ArrayList
        Dim iPodSyncDone As Boolean = False
        ' iTunes COM collections are 1-based, hence the loop from 1 to Count.
        For i As Integer = 1 To _itApp.Sources.Count

            If _itApp.Sources.Item(i).Kind = ITSourceKind.ITSourceKindIPod Then
                potentialConnectedDevices.Add(_itApp.Sources.Item(i).Name)
            End If
        Next
        ' With no iPod source in iTunes there is nothing to tag, so the method ends after this
        ' message.
        If potentialConnectedDevices.Count = 0 Then
            MessageBox.Show("You must connect your iPod device for initial configuration.  Please connect the device and try again.", "Cannot Find iPod...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            For i As Integer = 0 To potentialConnectedDevices.Count - 1
                Dim dra() As HappyFishDataSource.dsHappyFish.devicesRow

                ' Names of up to 10 characters are matched exactly against existing rows, and
                ' longer ones by their first 11 characters, so two iPods sharing that prefix
                ' cannot both be registered.
                If potentialConnectedDevices(i).ToString.Length <= 10 Then
                    ' Single quotes are doubled so that the name is a valid string literal in the
                    ' DataTable filter expression.
                    dra = _dsHF.devices.Select("name = '" & potentialConnectedDevices(i).ToString.Replace("'", "''") & "'")
                    If dra.Length = 0 Then
                        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_LogicalDisk")
                        For Each o As ManagementObject In searcher.Get
                            Dim d As ManagementObject = o
                            Dim s As String = d.GetVolumeName
                            Dim n As String = potentialConnectedDevices(i).ToString
                            If n.Length > 11 Then n = n.Substring(0, 11)
                            If Not d.GetVolumeName Is Nothing AndAlso s.ToUpperInvariant = n.ToUpperInvariant Then
                                ' The WMI DeviceID of a logical disk looks like "E:", and CChar
                                ' keeps its first character, the drive letter. The second-phase
                                ' call sits before OrElse so it runs for every matching drive,
                                ' even after an earlier one succeeded.
                                iPodSyncDone = AssociateDeviceSecondPhase(potentialConnectedDevices(i).ToString, CChar(o("DeviceID"))) OrElse iPodSyncDone
                            End If
                        Next
                    End If
                Else
                    Dim devTruncName As String = potentialConnectedDevices(i).ToString.Substring(0, 11)
                    ' LIKE with a trailing % finds any stored name that starts with the same 11
                    ' characters. A hit means a different iPod already owns that prefix, so the
                    ' user is asked to rename instead.
                    dra = _dsHF.devices.Select("name LIKE '" & devTruncName.Replace("'", "''") & "%'")
                    If dra.Length = 0 Then
                        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_LogicalDisk")
                        For Each o As ManagementObject In searcher.Get
                            Dim d As ManagementObject = o
                            Dim s As String = d.GetVolumeName
                            Dim n As String = potentialConnectedDevices(i).ToString
                            ' Example: an iPod named "Kitchen iPod Nano" is cut to "Kitchen iPo",
                            ' which must equal a volume label such as "KITCHEN IPO" once both are
                            ' upper-cased.
                            If n.Length > 11 Then n = n.Substring(0, 11)
                            If Not d.GetVolumeName Is Nothing AndAlso s.ToUpperInvariant = n.ToUpperInvariant Then
                                iPodSyncDone = AssociateDeviceSecondPhase(potentialConnectedDevices(i).ToString, CChar(o("DeviceID"))) OrElse iPodSyncDone
                            End If
                        Next
                    Else
                        MessageBox.Show("The iPod named """ & potentialConnectedDevices(i).ToString & """ is new to HappyFish, but the first 11 characters of """ & potentialConnectedDevices(i).ToString & """ are the same as the " & vbCrLf _
                                        & "first 11 characters of the name of the iPod called """ & dra(0).name & """." & vbCrLf & _
                                        "Please change the name of the new device so that it differs in the first 11 characters then try again.", "Wait, I'm confused...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next
            ' iPodSyncDone is True only if some second-phase call created a new row, so running
            ' this on an already registered iPod still ends with this message after its own.
            If Not iPodSyncDone Then
                MessageBox.Show("No unfamiliar iPods found.", "Registration Complete...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tags the drive, then acts on the resulting _deviceTagState. New tags, and tags left by an
    ''' incomplete earlier run, get a fresh devices row; an already registered tag reloads its row;
    ''' a tag from another installation is replaced only if the user agrees. Returns True only when
    ''' a row was created.
    ''' </summary>
    Private Function AssociateDeviceSecondPhase(ByVal iPodName As String, ByVal DriveLetter As Char) As Boolean
        Dim createdDatabaseRecord As Boolean = False
        ' Now.Ticks gives a new tag value on each call. TagDevice returns the tag actually on the
        ' drive, which differs from this value when an earlier tag is kept.
        Dim tagName As String = TagDevice(CStr(DriveLetter), CStr(Now.Ticks), False)
        Select Case _deviceTagState
            Case DeviceTagStates.CreatedNewTag
                If CreateDatabaseRecord(tagName, iPodName, CStr(DriveLetter)) Then
                    createdDatabaseRecord = True
                    FinishDeviceAssociation()
                Else
                    MessageBox.Show("An error occured while associating the device.  Please try again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' TagDevice found exactly one row with this tag, so drs(0) exists. Binding it lets the
            ' settings dialog and the parent's FinishDeviceAssociation work on that row's id.
            Case DeviceTagStates.CurrentlyAssociated
                Dim drs() As HappyFishDataSource.dsHappyFish.devicesRow = _
                    _dsHF.devices.Select("devicetag = '" & tagName.Replace("'", "''") & "'")
                FillDeviceInfo(drs(0))
                MessageBox.Show("This device is already associated with HappyFishDataSource.  Use the Synchronization tab to set up a profile.", "You look familar...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                FinishDeviceAssociation()
            Case DeviceTagStates.AssociatedElsewhere
                Dim dr As DialogResult = MessageBox.Show("It appears this device is associated with another installation of HappyFishDataSource.  Would you like to associate the device with this installation of HappyFishDataSource." & vbCrLf & "(NOTE: If you continue you will break the previous association.", "You must thinking of some other HappyFishDataSource...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dr = DialogResult.Yes Then
                    ' ForceNewTag overwrites the other installation's hf.dat with this
                    ' installation's id and a fresh tick value before the row is created.
                    tagName = TagDevice(CStr(DriveLetter), Now.Ticks, True)
                    If CreateDatabaseRecord(tagName, iPodName, CStr(DriveLetter)) Then
                        createdDatabaseRecord = True
                        FinishDeviceAssociation()
                    Else
                        MessageBox.Show("An error occured while associating the device.  Please try again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            ' hf.dat names this installation but no row carries the tag, so a row is created for
            ' the existing tag instead of writing a new one.
            Case DeviceTagStates.IncompletePreviousAssociation
                If CreateDatabaseRecord(tagName, iPodName, CStr(DriveLetter)) Then
                    createdDatabaseRecord = True
                    FinishDeviceAssociation()
                Else
                    MessageBox.Show("An error occured while associating the device.  Please try again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' TagDevice has already deleted every duplicate row and the tag file and returned
            ' Nothing as the tag, so nothing more is done here.
            Case DeviceTagStates.ErrorState
                MessageBox.Show("Multiple associations exist for this device.  HappyFish has attempted to correct the errors. " & vbCrLf & "You should delete any previously synchronized files from the device and then try to add the device again.", "Device Association Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case DeviceTagStates.CleanDevice
                MessageBox.Show("Somthing is amiss.  Try that one more time.", "Hmmm...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
        Return createdDatabaseRecord
    End Function

    ''' <summary>
    ''' Reads or writes the hidden tag file hf.dat at the root of the drive, whose content is the
    ''' installation id, ';' and the tag, and sets _deviceTagState to say what it found. Returns the
    ''' tag to use: the new one when it writes the file, the stored one when it keeps it, or Nothing
    ''' after clearing duplicates.
    ''' </summary>
    Private Function TagDevice(ByVal DriveLetter As String, ByVal DeviceTag As String, ByVal ForceNewTag As Boolean) As String
        _deviceTagState = DeviceTagStates.CleanDevice
        ' Example: DriveLetter "E" gives E:\hf.dat.
        Dim tagFile As New FileInfo(Path.GetFullPath(DriveLetter & ":\hf.dat"))
        If tagFile.Exists Then
            ' A file without ';' cannot be split into its two fields, so it is handled like a
            ' forced retag.
            If ForceNewTag OrElse Not File.ReadAllText(tagFile.FullName).Contains(";") Then
                'just overwrite existing tag
                _deviceTagState = DeviceTagStates.CreatedNewTag
                ' The file is marked hidden once it exists; its content is this installation's id,
                ' ';' and the tag passed in.
                Dim sw As New StreamWriter(tagFile.OpenWrite)
                File.SetAttributes(tagFile.FullName, FileAttributes.Hidden)
                sw.Write(_installationID & ";" + DeviceTag)
                sw.Close()
                Return DeviceTag
            End If
            ' Only the first line is read, so both fields must sit on that one line.
            Dim sr As StreamReader = tagFile.OpenText
            Dim t As String = sr.ReadLine
            sr.Close()
            ' The file holds both fields separated by ";"; a file without the separator was
            ' overwritten above.
            Dim s() As String = t.Split(";")
            Dim installationID As String = s(0)
            Dim dta As String = s(1)
            ' With a matching installation id, the number of rows carrying the tag decides the
            ' state: none means an incomplete earlier association, one means a current
            ' association, and several trigger the duplicate cleanup below.
            If installationID = _installationID Then
                'the device is currently tagged
                Dim tagRows() As HappyFishDataSource.dsHappyFish.devicesRow = _dsHF.devices.Select("devicetag = '" & dta.Replace("'", "''") & "'")
                If tagRows.Length = 0 Then
                    _deviceTagState = DeviceTagStates.IncompletePreviousAssociation
                ElseIf tagRows.Length = 1 Then
                    _deviceTagState = DeviceTagStates.CurrentlyAssociated
                Else
                    'error condition.  Multiple associations found in database...start over
                    For Each r As HappyFishDataSource.dsHappyFish.devicesRow In tagRows
                        r.Delete()
                    Next
                    ' The deletions are saved and the table refilled so the dataset matches the
                    ' database. The tag file is removed so the next attempt starts from an
                    ' untagged drive.
                    _taDevices.Update(_dsHF)
                    _taDevices.Fill(_dsHF.devices)
                    tagFile.Delete()
                    _deviceTagState = DeviceTagStates.ErrorState
                    Return Nothing
                End If
            Else
                'different installation of HappyFishDataSource
                _deviceTagState = DeviceTagStates.AssociatedElsewhere
            End If
            ' Both the incomplete case and the other-installation case return the stored tag; for
            ' the latter, AssociateDeviceSecondPhase may call again with ForceNewTag.
            Return dta
        Else
            'I'm clean!
            _deviceTagState = DeviceTagStates.CreatedNewTag
            ' No tag file yet: write one with this installation's id and the new tag, and report
            ' CreatedNewTag.
            Dim sw As New StreamWriter(tagFile.OpenWrite)
            File.SetAttributes(tagFile.FullName, FileAttributes.Hidden)
            sw.Write(_installationID & ";" + DeviceTag)
            sw.Close()
            Return DeviceTag
        End If


    End Function

    ''' <summary>
    ''' Adds a devices row with default settings for the tagged drive, saves it, refills the table
    ''' and binds the stored row with FillDeviceInfo. After binding, _deviceID holds the id the
    ''' database gave the row. Any exception is written to the console and gives False.
    ''' </summary>
    Private Function CreateDatabaseRecord(ByVal DeviceTag As String, ByVal iPodName As String, ByVal DriveLetter As String, Optional ByVal ForceAssociation As Boolean = False) As Boolean
        Try
            Dim dr As HappyFishDataSource.dsHappyFish.devicesRow = _dsHF.devices.NewdevicesRow
            With dr
                .devicetag = DeviceTag
                .name = iPodName
                .devicetype = DeviceType
                .autosync = 0
                ' New rows start with autosync 0 and the sync directory ":\".
                .syncdir = ":\"
                ' Builds "0;0;0;none" (no playlists, both flags off, no re-encoding) in the
                ' four-field layout that FillDeviceInfo parses.
                Dim sb As New StringBuilder
                sb.Append(0)
                sb.Append(";")
                sb.Append(BooleanToBit(False))
                sb.Append(";")
                sb.Append(BooleanToBit(False))
                sb.Append(";")
                sb.Append("none")
                .devicespecificsettings = sb.ToString
            End With
            _dsHF.devices.AdddevicesRow(dr)
            _taDevices.Update(_dsHF)
            ' The refill reloads rows from the database so that values assigned on insert, such as
            ' deviceid, are present before the lookup by tag.
            _taDevices.Fill(_dsHF.devices)
            Dim drs() As HappyFishDataSource.dsHappyFish.devicesRow = _
                _dsHF.devices.Select("devicetag = '" & DeviceTag & "'")
            FillDeviceInfo(drs(0))
            Return True
        Catch ex As Exception
            Console.WriteLine("ipod error:")
            Console.WriteLine(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the settings dialog modally, then tells the parent that the association for _deviceID
    ''' is done; the parent hears of it only after the dialog closes.
    ''' </summary>
    Private Sub FinishDeviceAssociation()
        ShowSettingsDialog()
        _parent.FinishDeviceAssociation(_deviceID)
    End Sub

    Public Sub DisassociateDevice() Implements HFInterfaces.IDevice.DisassociateDevice
        _parent.DissassociateDevice(_deviceID)
    End Sub

    ''' <summary>
    ''' Opens a DevicesPanel for this device and blocks until it closes.
    ''' </summary>
    Public Sub ShowSettingsDialog() Implements HFInterfaces.IDevice.ShowSettingsDialog
        Dim dlgAuto As New DevicesPanel(Me)
        dlgAuto.ShowDialog()
    End Sub

    ''' <summary>
    ''' Converts to the 1 or 0 stored in the autosync column and in the settings string.
    ''' </summary>
    Private Function BooleanToBit(ByVal value As Boolean) As Integer
        If value = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Any non-zero value counts as True, so 2 reads as True just as 1 does.
    ''' </summary>
    Private Function BitToBoolean(ByVal value As Integer) As Boolean
        If value = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Assigns the chosen field, then rebuilds the whole settings string from all four current
    ''' fields, writes it to the bound row and saves, so changing one setting never drops the
    ''' others. Example: Genre, False, True and "none" give "2;0;1;none".
    ''' </summary>
    Private Sub UpdateIntrinsicSetting(ByVal Setting As IntrinsicSettings, ByVal Value As Object)
        Select Case Setting
            Case IntrinsicSettings.CreatePlaylists
                _createPlaylists = CInt(Value)
            Case IntrinsicSettings.DeleteOneStartedFiles
                _deleteOneStartedFiles = CBool(Value)
            Case IntrinsicSettings.MirrorDelete
                _mirrorDelete = CBool(Value)
            Case IntrinsicSettings.Encoding
                _encoding = CStr(Value)
        End Select
        Dim sb As New StringBuilder
        sb.Append(CInt(_createPlaylists))
        sb.Append(";")
        sb.Append(BooleanToBit(_deleteOneStartedFiles))
        sb.Append(";")
        sb.Append(BooleanToBit(_mirrorDelete))
        sb.Append(";")
        sb.Append(_encoding)
        _drwDevice.devicespecificsettings = sb.ToString
        UpdateDeviceDataSource()
    End Sub

    ''' <summary>
    ''' Saves the pending changes of the shared dataset's devices table through the adapter.
    ''' </summary>
    Private Sub UpdateDeviceDataSource()
        _taDevices.Update(_dsHF)
    End Sub

    ''' <summary>
    ''' Drops this object's reference to the iTunes application; members that use _itApp need
    ''' Initialize again afterwards.
    ''' </summary>
    Private Sub ReleaseITunes()
        _itApp = Nothing
    End Sub


    ''' <summary>
    ''' Brings the device in line with each feed's sync profile for this device. Work happens only
    ''' when iTunes lists the device; otherwise the first call waits and retries through RetrySync,
    ''' and the retry call alerts the user. When the delete-one-star setting is on, marked tracks
    ''' rated 20 are deleted before any feed is processed. An exception inside the feed loop is
    ''' written to the console and ends the whole pass, leaving later feeds for the next sync.
    ''' </summary>
    Public Sub Synchronize(ByVal cdArgs As HFInterfaces.IConnectedDeviceArgs, ByVal DefaultSyncItemCount As Integer) Implements HFInterfaces.IDevice.Synchronize
        If IsAvailable Then
            If _deleteOneStartedFiles Then
                DoDeleteOneStaredFiles()
            End If

            Try
                'foreach feed
                For i As Integer = 0 To _allFeeds.Count - 1
                    ' Each feed stores a profile per device id, so one feed can sync differently
                    ' to different devices.
                    Select Case _allFeeds(i).SyncProfileType(_deviceID)
                        Case HFInterfaces.ILocalFeed.SyncProfileTypes.Ignore
                            ' Ignore: every non-purged item that was synced to this device is
                            ' removed from it.
                            For j As Integer = 0 To _allFeeds(i).Items.Length - 1
                                ' Checked before each item. The flag is cleared so the next
                                ' Synchronize call starts fresh, and Return leaves the whole
                                ' method.
                                If _SyncCancelRequested Then
                                    _SyncCancelRequested = False
                                    Return
                                End If
                                If _allFeeds(i).Items(j).EnclosureState <> HFInterfaces.ILocalFeedItem.EnclosureStates.Purged Then
                                    If _allFeeds(i).Items(j).SyncDone(DeviceID) Then
                                        RemoveFile(_allFeeds(i).Items(j))
                                    End If
                                End If
                            Next
                        Case HFInterfaces.ILocalFeed.SyncProfileTypes.All
                            For j As Integer = 0 To _allFeeds(i).Items.Length - 1
                                If _SyncCancelRequested Then
                                    _SyncCancelRequested = False
                                    Return
                                End If

                                ' All: every downloaded item not yet on this device is copied.
                                ' SyncDone records whether PutFile succeeded, so a failed copy is
                                ' tried again on the next sync.
                                If _allFeeds(i).Items(j).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Downloaded AndAlso Not _allFeeds(i).Items(j).SyncDone(DeviceID) Then
                                    ' A missing local file resets the item to NotDownloaded
                                    ' instead of attempting a copy.
                                    If Not File.Exists(_allFeeds(i).Items(j).EnclosureLocalPath) Then
                                        _allFeeds(i).Items(j).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.NotDownloaded
                                    Else
                                        _allFeeds(i).Items(j).SyncDone(DeviceID) = PutFile(_allFeeds(i).Items(j), _allFeeds(i))
                                    End If
                                End If
                            Next
                        Case HFInterfaces.ILocalFeed.SyncProfileTypes.MostRecent
                            ' MostRecent: all non-purged rows of the shared items table, highest
                            ' itemID first, are matched by id against this feed's items, so the
                            ' inner loop skips rows that belong to other feeds.
                            Dim items() As HappyFishDataSource.dsHappyFish.itemsRow = _dsHF.items.Select("enclosureState <> '" & CStr(HFInterfaces.ILocalFeedItem.EnclosureStates.Purged) & "'", "itemID DESC")
                            ' -1 means the feed has no count of its own, so the caller's default
                            ' is used.
                            Dim itemsToSyncCount As Integer = _allFeeds(i).SyncRecentCount(DeviceID)
                            If itemsToSyncCount = -1 Then
                                itemsToSyncCount = DefaultSyncItemCount
                            End If
                            Dim syncCount As Integer = 0
                            ' First pass: walking from newest to oldest, synced and downloaded
                            ' items fill the quota; once it is full, older items still on the
                            ' device are removed. Example with a quota of 2 and items 10, 9, 8 and
                            ' 7 all synced: 10 and 9 count, while 8 and 7 are removed.
                            For j As Integer = 0 To items.Length - 1
                                If _SyncCancelRequested Then
                                    _SyncCancelRequested = False
                                    Return
                                End If
                                For k As Integer = 0 To _allFeeds(i).Items.Length - 1
                                    If items(j).itemid = _allFeeds(i).Items(k).ItemID Then
                                        If syncCount < itemsToSyncCount Then
                                            If _allFeeds(i).Items(k).SyncDone(DeviceID) Then
                                                syncCount += 1
                                            ElseIf _allFeeds(i).Items(k).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Downloaded Then
                                                syncCount += 1
                                            End If
                                        Else
                                            If _allFeeds(i).Items(k).SyncDone(DeviceID) Then
                                                RemoveFile(_allFeeds(i).Items(k))
                                            End If
                                        End If
                                    End If
                                Next
                            Next
                            ' Second pass rebuilds the quota: synced items count again, and
                            ' downloaded unsynced items that still have a local file are queued.
                            ' With a quota of 3, item 10 synced and items 9 and 8 downloaded,
                            ' items 9 and 8 are queued.
                            syncCount = 0
                            Dim syncStack As New Stack(Of HFInterfaces.ILocalFeedItem)
                            For j As Integer = 0 To items.Length - 1
                                If _SyncCancelRequested Then
                                    _SyncCancelRequested = False
                                    Return
                                End If
                                For k As Integer = 0 To _allFeeds(i).Items.Length - 1
                                    If items(j).itemid = _allFeeds(i).Items(k).ItemID AndAlso syncCount < itemsToSyncCount Then
                                        If _allFeeds(i).Items(k).SyncDone(DeviceID) Then
                                            syncCount += 1
                                        ElseIf _allFeeds(i).Items(k).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Downloaded Then
                                            If Not File.Exists(_allFeeds(i).Items(k).EnclosureLocalPath) Then
                                                _allFeeds(i).Items(k).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.NotDownloaded
                                            Else
                                                syncStack.Push(_allFeeds(i).Items(k))
                                                syncCount += 1
                                            End If

                                        End If
                                    End If
                                Next
                            Next
                            ' Enumerating a Stack yields the last pushed item first, so the queued
                            ' items are copied oldest first (8 before 9 in the example). SyncDone
                            ' is set only for copies that succeed.
                            For Each lfi As HFInterfaces.ILocalFeedItem In syncStack
                                If PutFile(lfi, _allFeeds(i)) Then
                                    lfi.SyncDone(DeviceID) = True
                                    syncCount += 1
                                End If
                            Next

                        ' Manual: a downloaded item goes to the device when its DoSync flag for
                        ' this device is set and it is not there yet. It comes off the device when
                        ' the flag is cleared but the item was synced.
                        Case HFInterfaces.ILocalFeed.SyncProfileTypes.Manual
                            For j As Integer = 0 To _allFeeds(i).Items.Length - 1
                                If _SyncCancelRequested Then
                                    _SyncCancelRequested = False
                                    Return
                                End If
                                If _allFeeds(i).Items(j).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Downloaded Then
                                    If _allFeeds(i).Items(j).DoSync(DeviceID) AndAlso Not _allFeeds(i).Items(j).SyncDone(DeviceID) Then
                                        If Not File.Exists(_allFeeds(i).Items(j).EnclosureLocalPath) Then
                                            _allFeeds(i).Items(j).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.NotDownloaded
                                        Else
                                            _allFeeds(i).Items(j).SyncDone(DeviceID) = PutFile(_allFeeds(i).Items(j), _allFeeds(i))
                                        End If
                                    ElseIf Not _allFeeds(i).Items(j).DoSync(DeviceID) AndAlso _allFeeds(i).Items(j).SyncDone(DeviceID) Then
                                        RemoveFile(_allFeeds(i).Items(j))
                                    End If
                                Else
                                    'this condition assumes you had purged the file, sync'd, and then now want to delete it from device
                                    If _allFeeds(i).Items(j).SyncDone(DeviceID) Then
                                        RemoveFile(_allFeeds(i).Items(j))
                                    End If
                                End If
                            Next

                    End Select

                Next
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try
        Else
            ' On the retry call the flag is reset and the parent shows the alert; on the first
            ' call RetrySync waits for the device.
            If _isSecondAttemptToSync Then
                _isSecondAttemptToSync = False

                _parent.DisplayAlertMessage("It appears that """ & _deviceName & """ is not attached. Please check the connection and try again.", "Device Unavailable", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                RetrySync(cdArgs, DefaultSyncItemCount)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocks the calling thread while it polls IsAvailable every 5 seconds, up to five times (25
    ''' seconds in all). As soon as the device appears, Synchronize runs with the flag set, and the
    ''' flag is reset afterwards. If the device never appears, Synchronize is called once more with
    ''' the flag set, which shows the not-attached alert and clears the flag.
    ''' </summary>
    Private Sub RetrySync(ByVal cdArgs As HFInterfaces.IConnectedDeviceArgs, ByVal DefaultSyncItemCount As Integer)
        If Not _isSecondAttemptToSync Then
            For i As Integer = 0 To 4
                Threading.Thread.Sleep(5000)
                If IsAvailable Then
                    _isSecondAttemptToSync = True
                    Synchronize(cdArgs, DefaultSyncItemCount)
                    _isSecondAttemptToSync = False
                    Exit Sub
                End If
            Next
            _isSecondAttemptToSync = True
            Synchronize(cdArgs, DefaultSyncItemCount)
        Else
            _isSecondAttemptToSync = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses, by the encoding setting, between copying the file unchanged and converting it
    ''' first; callers store the Boolean result as the item's SyncDone.
    ''' </summary>
    Private Function PutFile(ByVal lfi As HFInterfaces.ILocalFeedItem, ByVal lf As HFInterfaces.ILocalFeed) As Boolean
        If _encoding <> "none" Then
            Return ReencodeToDevice(lfi, lf)
        Else
            Return AddFileToDevice(lfi, lf)
        End If

    End Function

    ''' <summary>
    ''' Copies a feed item's file to the device unless a track with the file's ID3 title and a
    ''' comment ending in "#hfsync#" is already there. In that case it only makes sure the track is
    ''' in the feed or genre playlist and returns True. A new copy is added to the playlist chosen
    ''' by CreatePlaylists and marked with "#hfsync#" in its comment. Returns False when the copy
    ''' step throws.
    ''' </summary>
    Private Function AddFileToDevice(ByVal lfi As HFInterfaces.ILocalFeedItem, ByVal lf As HFInterfaces.ILocalFeed) As Boolean
        Dim tc As IITTrackCollection = Nothing
        Try
            ' Searches the device-named playlist by song name; any failure leaves tc as Nothing,
            ' and the method goes straight to copying.
            tc = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(_deviceName).Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldSongNames)
        Catch ex As Exception
            Console.WriteLine("precheck empty")

        End Try

        Try
            If Not IsNothing(tc) Then
                Dim id3Tag As New ID3ComTag
                Try
                    id3Tag.Link(lfi.EnclosureLocalPath)
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                End Try



                ' Results are narrowed to tracks whose name equals the ID3 title exactly and whose
                ' comment ends with the marker, so tracks this code did not place are left alone.
                For Each t As IITTrack In tc
                    If t.Name = id3Tag.Title AndAlso t.Comment IsNot Nothing AndAlso t.Comment.Trim.EndsWith("#hfsync#") Then
                        Select Case CreatePlaylists
                            Case PlaylistOptions.Feed
                                If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(lf.Title)) Then
                                    CreateDevicePlaylist(lf.Title)
                                End If
                                If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(lf.Title).Tracks.ItemByName(t.Name)) Then
                                    _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(lf.Title).AddTrack(t)
                                End If
                            Case PlaylistOptions.Genre
                                Dim genre As String = lf.Genre
                                ' A genre of "!matchfeedtitle!", in any case, stands for the feed
                                ' title, so the playlist is named after the feed.
                                If genre.ToLower.ToLower = "!matchfeedtitle!" Then
                                    genre = lf.Title
                                End If
                                If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(genre)) Then
                                    CreateDevicePlaylist(genre)
                                End If
                                If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(genre).Tracks.ItemByName(t.Name)) Then
                                    _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(genre).AddTrack(t)
                                End If
                        End Select
                        ' An existing marked copy counts as synced, and nothing is copied.
                        Return True
                    End If
                Next

                id3Tag = Nothing
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try


        'copy to ipod
        Dim ors As IITOperationStatus
        Try
            ' A missing feed or genre playlist is created on the device first, because AddFile is
            ' called on it; None and Group add to the device-named playlist.
            Select Case CreatePlaylists
                Case PlaylistOptions.Feed
                    If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(lf.Title)) Then
                        CreateDevicePlaylist(lf.Title)
                    End If
                    ors = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(lf.Title).AddFile(lfi.EnclosureLocalPath)
                Case PlaylistOptions.Genre
                    Dim genre As String = lf.Genre
                    If genre.ToLower.ToLower = "!matchfeedtitle!" Then
                        genre = lf.Title
                    End If
                    If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(genre)) Then
                        CreateDevicePlaylist(genre)
                    End If
                    ors = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(genre).AddFile(lfi.EnclosureLocalPath)
                Case Else
                    ors = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(_deviceName).AddFile(lfi.EnclosureLocalPath)
            End Select
            ' Spins until iTunes reports the add as finished, so ors.Tracks is read only
            ' afterwards; the thread stays busy in the meantime.
            Do
            Loop Until Not ors.InProgress

            Dim itc As IITTrackCollection = ors.Tracks


            ' Marks the first added track: an empty comment becomes "#hfsync#", and an unmarked
            ' one gets " #hfsync#" appended. Cutting a long comment to 245 characters first keeps
            ' the result at most 254 characters (245 plus the 9-character marker); a 300-character
            ' comment, for example, ends up 254 characters long or shorter after trimming.
            If itc.Item(1).Comment Is Nothing Then
                itc.Item(1).Comment = "#hfsync#"
            ElseIf Not itc.Item(1).Comment.EndsWith("#hfsync#") Then
                If itc.Item(1).Comment.Length > 245 Then
                    itc.Item(1).Comment = itc.Item(1).Comment.Substring(0, 245)
                End If
                itc.Item(1).Comment = itc.Item(1).Comment.Trim & " #hfsync#"
            End If

        Catch ex As Exception
            Console.WriteLine("file copy failed for " & lfi.Title)
            Console.WriteLine(ex.ToString)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Deletes the first device track whose name equals the file's ID3 title and whose comment
    ''' carries the marker, then drops the item's association with this device. The association is
    ''' dropped even when no track is found or the iTunes calls throw, so either way the item no
    ''' longer counts as synced.
    ''' </summary>
    Private Sub RemoveFile(ByVal lfi As HFInterfaces.ILocalFeedItem)

        Try
            Dim id3 As String = GetID3Title(lfi.EnclosureLocalPath)
            Console.WriteLine("id3 title: " & id3)
            ' Unlike the check before copying, this search covers all fields, not just song names.
            Dim iTunesTracks As IITTrackCollection = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(_deviceName).Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldAll)
            For Each t As IITTrack In iTunesTracks
                Dim id3Tag As New ID3ComTag
                id3Tag.Link(lfi.EnclosureLocalPath)
                If t.Name = id3Tag.Title AndAlso t.Comment IsNot Nothing AndAlso t.Comment.Trim.EndsWith("#hfsync#") Then
                    t.Delete()
                    id3Tag = Nothing
                    Exit For
                End If
                id3Tag = Nothing


            Next
        Catch ex As Exception
            Console.WriteLine("failed to remove " & lfi.Title & " from ipod")
            Console.WriteLine(ex.ToString)
        End Try
        lfi.DeleteDeviceAssociation(_deviceID)
    End Sub

    ''' <summary>
    ''' Deletes marked device tracks whose Rating is 20. Each pass fetches a fresh collection of
    ''' marked tracks and walks it by 1-based index. The loop repeats until a pass deletes nothing
    ''' or no collection comes back, so a track skipped in one pass is reached by a later one;
    ''' errors on single tracks are ignored.
    ''' </summary>
    Private Sub DoDeleteOneStaredFiles()
        If IsAvailable Then
            Dim itc As IITTrackCollection = GetSyncedFilesTrackCollection()
            Dim countDeleted As Integer = 0
            If Not itc Is Nothing Then
                Do
                    countDeleted = 0
                    For i As Integer = 1 To itc.Count
                        Try
                            If itc.Item(i).Rating = 20 Then
                                itc.Item(i).Delete()
                                countDeleted += 1
                            End If
                        Catch ex As Exception

                        End Try

                    Next
                    If countDeleted = 0 Then Exit Do
                    itc = GetSyncedFilesTrackCollection()
                Loop While Not itc Is Nothing

            End If

        End If
    End Sub

    ''' <summary>
    ''' Reports whether the device holds a marked track whose name equals the file's ID3 title,
    ''' using the same test as AddFileToDevice. Returns False when the device is unavailable or the
    ''' search returns Nothing.
    ''' </summary>
    Private Function IsInLibrary(ByVal lfi As HFInterfaces.ILocalFeedItem) As Boolean

        If IsAvailable Then
            Console.WriteLine("searching for " & GetID3Title(lfi.EnclosureLocalPath))
            Dim iTunesTracks As IITTrackCollection = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(_deviceName).Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldSongNames)
            If iTunesTracks Is Nothing Then
                Console.WriteLine("returning false - tc is nothing")
                Return False
            End If
            For Each itt As IITTrack In iTunesTracks
                Dim id3Tag As New ID3ComTag
                id3Tag.Link(lfi.EnclosureLocalPath)
                Console.WriteLine(id3Tag.Comment)
                If itt.Name = id3Tag.Title AndAlso itt.Comment IsNot Nothing AndAlso itt.Comment.Trim.EndsWith("#hfsync#") Then
                    Console.WriteLine("found - returning true")
                    id3Tag = Nothing
                    Return True
                End If
            Next
            Console.WriteLine("returning final false")
            Return False
        End If
        Return False


    End Function

    ''' <summary>
    ''' Reads the Title of the file's ID3 tag through ID3COM and returns Nothing when linking or
    ''' reading throws. It is Shared because it uses no instance state.
    ''' </summary>
    Private Shared Function GetID3Title(ByVal filePath As String) As String
        Dim id3Title As String = Nothing
        Try
            Dim id3Tag As New ID3ComTag
            id3Tag.Link(filePath)

            id3Title = id3Tag.Title
            Console.WriteLine("id3 title = " & id3Title)
            id3Tag = Nothing
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
        Return id3Title
    End Function

    ''' <summary>
    ''' Finds device tracks with "#hfsync#" in any field, which are the tracks this code marked;
    ''' returns Nothing on failure or when the search finds nothing.
    ''' </summary>
    Private Function GetSyncedFilesTrackCollection() As IITTrackCollection
        Try
            Dim itc As IITTrackCollection = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(_deviceName).Search("#hfsync#", ITPlaylistSearchField.ITPlaylistSearchFieldAll)
            If itc Is Nothing Then
                Return Nothing
            Else
                Return itc
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Copies an item in the configured format. The encoder whose Name equals the encoding setting
    ''' is made current if its format differs, and the old encoder is put back once the copy step
    ''' finishes. Marked device tracks for the same title that are already in the right format count
    ''' as done; copies in another format are deleted. Otherwise iTunes converts the file, the
    ''' converted track is marked, its file is added to the chosen device playlist, and the
    ''' converted track is then deleted. Returns False when the device is missing, no encoder
    ''' matches or the playlist add throws.
    ''' </summary>
    Private Function ReencodeToDevice(ByVal lfi As HFInterfaces.ILocalFeedItem, ByVal lf As HFInterfaces.ILocalFeed) As Boolean

        If IsAvailable Then
            Dim reencodeSuccessful As Boolean = True
            Dim requestedEncoder As IITEncoder = Nothing
            ' If several encoders share the name, the last one wins; with no match the method
            ' returns False before anything changes.
            For Each encoder As IITEncoder In _itApp.Encoders
                If encoder.Name = _encoding Then requestedEncoder = encoder
            Next
            If requestedEncoder Is Nothing Then Return False
            Dim oldEncoder As IITEncoder = Nothing
            ' When the current encoder already produces the requested format, no switch happens;
            ' oldEncoder stays Nothing and nothing is restored later.
            If _itApp.CurrentEncoder.Format <> requestedEncoder.Format Then
                oldEncoder = _itApp.CurrentEncoder
                _itApp.CurrentEncoder = requestedEncoder
            End If
            Dim copiedSuccessfully As Boolean = False
            'look to see if same track alraedy sync'd
            Dim tc As IITTrackCollection = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(_deviceName).Search(GetID3Title(lfi.EnclosureLocalPath), ITPlaylistSearchField.ITPlaylistSearchFieldSongNames)
            If Not IsNothing(tc) Then


                Dim id3Tag As New ID3COM.ID3ComTag
                id3Tag.Link(lfi.EnclosureLocalPath)
                For Each t As IITTrack In tc

                    Console.WriteLine("canidate track: " & t.Name)
                    ' Every matching track is examined, so several wrong-format copies can be
                    ' deleted in one call, and one correct copy is enough.
                    If t.Name = id3Tag.Title AndAlso t.Comment IsNot Nothing AndAlso t.Comment.Trim.EndsWith("#hfsync#") Then
                        'file already exists on ipod...see if it's desired format
                        If TrackFormatEqualsRequestedFormat(t.KindAsString, requestedEncoder.Format) Then
                            'copy is good
                            copiedSuccessfully = True
                        Else
                            'the current copy is not in the correct format so it must be deleted
                            t.Delete()
                        End If
                    End If
                Next
            End If
            If copiedSuccessfully = False Then
                'no good copy on ipod - create new copy in correct format
                Dim ors As IITConvertOperationStatus = _itApp.ConvertFile2(lfi.EnclosureLocalPath)
                Do
                Loop Until Not ors.InProgress
                Dim itc As IITTrackCollection = ors.Tracks
                If itc.Item(1).Comment Is Nothing Then
                    itc.Item(1).Comment = "#hfsync#"
                ElseIf Not itc.Item(1).Comment.EndsWith("#hfsync#") Then
                    If itc.Item(1).Comment.Length > 245 Then
                        itc.Item(1).Comment = itc.Item(1).Comment.Substring(0, 245)
                    End If
                    itc.Item(1).Comment = itc.Item(1).Comment.Trim & " #hfsync#"
                End If
                Try
                    Select Case _createPlaylists
                        Case PlaylistOptions.Feed
                            If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(lf.Title)) Then
                                CreateDevicePlaylist(lf.Title)
                            End If
                            Dim ors1 As IITOperationStatus = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(lf.Title).AddFile(itc.Item(1).Location)
                            Do
                            Loop Until Not ors1.InProgress
                        Case PlaylistOptions.Genre
                            Dim genre As String = lf.Genre
                            If genre.ToLower = "!matchfeedtitle!" Then
                                genre = lf.Title
                            End If
                            If IsNothing(_itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(genre)) Then
                                CreateDevicePlaylist(genre)
                            End If
                            Dim ors1 As IITOperationStatus = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(genre).AddFile(itc.Item(1).Location)
                            Do
                            Loop Until Not ors1.InProgress
                        Case Else
                            Dim ors1 As IITOperationStatus = _itApp.Sources.ItemByName(_deviceName).Playlists.ItemByName(_deviceName).AddFile(itc.Item(1).Location)
                            Do
                            Loop Until Not ors1.InProgress
                    End Select
                Catch ex As Exception
                    Console.WriteLine("Reencoding failed")
                    reencodeSuccessful = False
                End Try
                ' The converted track is deleted after the add attempt, whether or not the add
                ' succeeded.
                itc.Item(1).Delete()
            End If


            If Not IsNothing(oldEncoder) Then
                _itApp.CurrentEncoder = oldEncoder
            End If

            ' Stays True when a correct copy already existed or when the conversion path added the
            ' file without error.
            Return reencodeSuccessful

        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Tells whether an iTunes track kind matches an encoder format by a lower-case substring
    ''' check; for example, format "MP3" matches the kind "MPEG audio file" through "mpeg". A format
    ''' not listed falls out of the Select, and the function returns False, its default, so such a
    ''' track is always deleted and converted again.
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

    ''' <summary>
    ''' Creates the playlist in the device's source rather than in the main library; callers call
    ''' this only after finding no playlist of that name on the device.
    ''' </summary>
    Private Function CreateDevicePlaylist(ByVal nameOfPlaylist As String) As IITPlaylist
        Return _itApp.CreatePlaylistInSource(nameOfPlaylist, _itApp.Sources.ItemByName(_deviceName))
    End Function


End Class
