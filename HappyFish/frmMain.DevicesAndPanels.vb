Imports WeifenLuo.WinFormsUI
Imports System.Threading
Imports PortableDeviceApiLib
Imports HFInterfaces
Imports HappyFishDataSource
Imports System.Runtime.InteropServices


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' "\\" is tested before "\" because a UNC path also starts with a single backslash. A leading
    ''' "\" is appended to the startup path, and each leading "..\" removes one folder from it. For
    ''' example, with startup path C:\App\bin and setting "..\..\data", the loop runs twice and
    ''' returns "C:\data". Any other value is returned unchanged.
    ''' </summary>
    Private Function GetPathToDataFile() As String
        If My.Settings.localDataDirectory.StartsWith("\\") Then
            Return My.Settings.localDataDirectory
        ElseIf My.Settings.localDataDirectory.StartsWith("\") Then
            Return Application.StartupPath & My.Settings.localDataDirectory
        ElseIf My.Settings.localDataDirectory.StartsWith("..\") Then
            Dim TempString As String = My.Settings.localDataDirectory
            Dim AppPath As String = Application.StartupPath

            Do
                AppPath = AppPath.Substring(0, AppPath.LastIndexOf("\"))
                TempString = TempString.Substring(3)
            Loop While TempString.StartsWith("..\")

            Return AppPath & "\" & TempString
        Else
            Return My.Settings.localDataDirectory
        End If
    End Function

    ''' <summary>
    ''' This routine anonymously persists the information contained in tableToUpdate
    ''' to the correct database table.  It was intended to be called from a worker thread
    ''' </summary>
    ''' <param name="tableToUpdate">An element in the ThreadSafeUpdateTable enumeration</param>
    ''' <remarks></remarks>
    Public Sub DelegateUpdateTable(ByVal tableToUpdate As ThreadSafeUpdateTables)
        ' Each call writes the pending changes of one DataTable through its table adapter. A value
        ' not listed does nothing.
        Select Case tableToUpdate
            Case ThreadSafeUpdateTables.feeds
                _dsConfig.taFeeds.Update(_dsHF.feeds)
            Case ThreadSafeUpdateTables.feedcats
                _dsConfig.taFeedCats.Update(_dsHF.feedCategories)
            Case ThreadSafeUpdateTables.items
                _dsConfig.taItems.Update(_dsHF.items)
            Case ThreadSafeUpdateTables.itemcats
                _dsConfig.taItemCats.Update(_dsHF.itemCategories)
            Case ThreadSafeUpdateTables.itemsyncs
                _dsConfig.taItemSyncs.Update(_dsHF.itemSynchronizations)
            Case ThreadSafeUpdateTables.searches
                _dsConfig.taSearches.Update(_dsHF.searches)
            Case ThreadSafeUpdateTables.searchrules
                _dsConfig.taSearchRules.Update(_dsHF.searchRules)
        End Select
    End Sub

    Private Sub DataImportRequested()
        ' The flag is cleared before the converter starts so the request is handled once.
        Me._dataImportRequested = False

        ' The converter is started from the application folder with the argument "about", and this
        ' form then closes.
        Process.Start(System.IO.Path.Combine(Application.StartupPath, "HappyFish Data Converter SE.exe"), "about")
        Me.Close()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)

        Const WM_DEVICECHANGE As Integer = 537
        Const DBT_DEVICEARRIVAL As Integer = 32768
        Const DBT_DEVICEREMOVECOMPLETE As Integer = 32772
        Const DBT_DEVNODES_CHANGED As Integer = 7

        ' The base handler runs first so the form's default message processing happens whatever
        ' the device branch below does.
        MyBase.WndProc(m)

        If (m.Msg = WM_DEVICECHANGE) Then

            Select Case m.WParam.ToInt32
                Case DBT_DEVICEARRIVAL

                    ' The broadcast header's device-type field sits at byte offset 4. Only
                    ' messages where it equals 2 are marshalled as DEV_BROADCAST_VOLUME; every
                    ' other device type is ignored here.
                    If Marshal.ReadInt32(m.LParam, 4) = 2 Then
                        Dim v As DEV_BROADCAST_VOLUME = CType(Marshal.PtrToStructure(m.LParam, GetType(DEV_BROADCAST_VOLUME)), DEV_BROADCAST_VOLUME)
                        Dim asyncDeviceInterogator As InterogateDeviceDelegate
                        asyncDeviceInterogator = New InterogateDeviceDelegate(AddressOf InterogateDevice)
                        ' The tag file is read on a thread-pool thread through BeginInvoke so
                        ' drive I/O does not block the message loop. InterogateDevice marshals the
                        ' mount back with Invoke.
                        asyncDeviceInterogator.BeginInvoke(CChar(GetDriveLetter(v.dbcv_unitmask)), AddressOf InterogateDeviceCompleted, asyncDeviceInterogator)
                    End If
                Case DBT_DEVICEREMOVECOMPLETE
                    If Marshal.ReadInt32(m.LParam, 4) = 2 Then
                        Dim v As DEV_BROADCAST_VOLUME = CType(Marshal.PtrToStructure(m.LParam, GetType(DEV_BROADCAST_VOLUME)), DEV_BROADCAST_VOLUME)
                        ' Removal is handled directly, since WndProc already runs on the UI
                        ' thread.
                        _persistentSynchronizationPanel.UnmountDevice(CChar(GetDriveLetter(v.dbcv_unitmask)))
                    End If
                Case DBT_DEVNODES_CHANGED
                    ' MTP players get no drive letter and no volume broadcast, so any device-node
                    ' change starts a full portable-device scan instead.
                    ScanForNewlyMountedMTPDevices()
            End Select

        End If

    End Sub

    Private Sub InterogateDeviceCompleted(ByVal ar As IAsyncResult)
        Try
            CType(ar.AsyncState, InterogateDeviceDelegate).EndInvoke(ar)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub

    Private Sub InterogateDevice(ByVal DriveLetter As Char)
        ' A player is recognised by the file hf.dat in the root of its drive. Drives without it
        ' are skipped silently.
        Dim tag As New IO.FileInfo(IO.Path.GetFullPath(DriveLetter & ":\hf.dat"))
        Dim tagContents() As String
        Dim line As String
        If tag.Exists Then
            Dim tr As IO.StreamReader = tag.OpenText
            line = tr.ReadLine
            tr.Close()

            ' The first line must hold at least "installationID;deviceTag". Field 0 decides
            ' ownership, field 1 is passed to the panel as the device tag, and any further fields
            ' are ignored.
            If line Is Nothing OrElse Not line.Contains(";") Then Return
            tagContents = line.Split(New Char() {";"c})

            If tagContents(0) = _appSettings.InstallationID Then
                Dim args As New MountDeviceArgs(tagContents(1), DriveLetter)
                Dim asyncDeviceMounter As New MountDeviceDelegate(AddressOf MountDevice)
                ' Mounting touches the synchronization panel, so it is marshalled to the UI thread
                ' with Invoke. The caller blocks until MountDevice returns.
                Invoke(asyncDeviceMounter, New MountDeviceArgs(tagContents(1), DriveLetter))
            Else
                MessageBox.Show("The device mounted as " & DriveLetter & ":\ is associated with another installation of HappyFish." & _
                                   vbCrLf & "You will not be able to synchronize this device without associating it with this" & vbCrLf & "installation via the synchronization panel." & vbCrLf & vbCrLf & "Future versions of HappyFish will accommodate device profiles with multiple" & vbCrLf & "synchronization source relationships.", "Device - " & DriveLetter & ":\", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If
    End Sub

    Private Sub MountDevice(ByVal e As MountDeviceArgs)
        _persistentSynchronizationPanel.MountDevice(e.DeviceTag, e.DriveLetter)
    End Sub

    Public Sub PollForDevices()
        WriteToStatusBar(Thread.CurrentThread, "Looking for devices...")

        Console.WriteLine("Polling...")
        ' Every logical disk is interrogated, including fixed disks. A Win32_LogicalDisk DeviceID
        ' has the form "C:", so CChar keeps only the letter.
        Dim DeviceManagementQuery As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_LogicalDisk")
        For Each Device As System.Management.ManagementObject In DeviceManagementQuery.Get
            Console.WriteLine(CChar(Device("DeviceID")))
            InterogateDevice(CChar(Device("DeviceID")))
        Next

        ' MTP players have no logical disk, so they are searched separately after the drive pass.
        ScanForNewlyMountedMTPDevices()

        WriteToStatusBar(Thread.CurrentThread, "Device Search Complete")
    End Sub

    ''' <summary>
    ''' Converts a volume unitmask to a drive letter by counting halvings down to 1, so the mask is
    ''' expected to hold a single set bit. The letter is "A" plus that bit's index. For example,
    ''' unitmask 8 halves to 4, 2 and 1 in three steps, so c becomes 3 and Chr(68) gives "D".
    ''' </summary>
    Public Function GetDriveLetter(ByVal unitmask As Integer) As String

        Dim lcv As Integer = unitmask
        Dim c As Integer = 0
        Do Until lcv = 1
            lcv \= 2
            c += 1
        Loop

        Return Chr(c + 65)

    End Function

    ' http://support.microsoft.com/default.aspx?scid=kb;EN-US;Q327740
    ' http://blogs.msdn.com/dd_sharma/archive/2007/03/07/contact-your-windows-media-player-enabled-device-without-auto-play.aspx
    ' http://msdn2.microsoft.com/en-us/library/aa447609.aspx
    ' http://www.codeproject.com/KB/system/DeviceDetection.aspx
    ' http://gallery.technet.microsoft.com/ScriptCenter/en-us/0ae37f10-10e7-4bae-a954-cce6d1d14d9b - vbscipt sample

    Private Sub ScanForNewlyMountedMTPDevices()
        ' Guards against re-entry. MessageBox.Show below pumps messages, so another
        ' DBT_DEVNODES_CHANGED can reach WndProc and call this method again while a scan is still
        ' running.
        If Not _isScanningForNewDevices Then
            _isScanningForNewDevices = True
            If Not _skipMTPDevicePoll Then

                Dim DeviceManager As New PortableDeviceManagerClass
                Dim DeviceCount As UInt32 = 1
                Dim DeviceIDList() As String

                ' The first call passes no array and only reads back the device count; the second
                ' call fills the list.
                DeviceManager.GetDevices(Nothing, DeviceCount)

                If DeviceCount > 0 Then
                    ' ReDim takes an upper bound, so the array has DeviceCount + 1 slots. The loop
                    ' only visits the first DeviceCount.
                    ReDim DeviceIDList(DeviceCount)
                    DeviceManager.GetDevices(DeviceIDList, DeviceCount)

                    'we need to create a client for each device
                    'then we need to get the WPD_DEVICE_PROTOCOL attribute from the root ([DEVICE]) path.
                    'we screen for all devices w/ "MTP" in the protocol name. Then, for each device, iterate through the storage hive and look for a root hive item with an object name of "hf.dat".  this file should be read and the appropriate mount lettered applied as usual
                    Dim DeviceIndex As Integer = 0
                    While DeviceIndex < DeviceCount
                        ' Each device is tried on its own. Any failure, including an unreadable
                        ' protocol property, skips that device and the scan moves on to the next.
                        Dim PortableDevice As PortableDeviceApiLib.PortableDeviceClass = Nothing
                        Try

                            Dim DeviceClient As IPortableDeviceValues = New PortableDeviceTypesLib.PortableDeviceValues
                            DeviceClient.SetStringValue(PortableDevicePKeys.WPD_CLIENT_NAME, "Sample Client")
                            DeviceClient.SetUnsignedIntegerValue(PortableDevicePKeys.WPD_CLIENT_MAJOR_VERSION, 1)
                            DeviceClient.SetUnsignedIntegerValue(PortableDevicePKeys.WPD_CLIENT_MINOR_VERSION, 0)
                            DeviceClient.SetUnsignedIntegerValue(PortableDevicePKeys.WPD_CLIENT_REVISION, 2)

                            PortableDevice = New PortableDeviceApiLib.PortableDeviceClass
                            PortableDevice.Open(DeviceIDList(DeviceIndex), DeviceClient)

                            Dim DeviceContent As PortableDeviceApiLib.IPortableDeviceContent
                            PortableDevice.Content(DeviceContent)

                            Dim ProtocolStr As String = GetDeviceStringProperty(DeviceContent, PortableDevicePKeys.WPD_DEVICE_PROTOCOL)

                            ' The protocol check is case-insensitive, and portable devices that
                            ' are not MTP are never searched for a tag.
                            If ProtocolStr.ToLower.Contains("mtp") Then
                                Dim ThisDeviceTag As String = GetMTPDeviceTag(PortableDevice)
                                If Not ThisDeviceTag Is Nothing OrElse ThisDeviceTag <> "" Then
                                    Dim tagContents() As String = ThisDeviceTag.Split(New Char() {";"c})

                                    If tagContents(0) = _appSettings.InstallationID Then
                                        Dim args As New MountDeviceArgs(tagContents(1), Nothing)
                                        Console.WriteLine(tagContents(1))
                                        Dim asyncDeviceMounter As New MountDeviceDelegate(AddressOf MountDevice)
                                        ' MTP players are mounted with no drive letter. Invoke
                                        ' keeps the panel call on the UI thread; when already on
                                        ' it, MountDevice runs synchronously.
                                        Invoke(asyncDeviceMounter, New MountDeviceArgs(tagContents(1), Nothing))
                                    Else
                                        Dim DeviceFriendlyName As String = GetMTPDeviceFriendlyName(DeviceContent)
                                        MessageBox.Show("The device mounted as " & DeviceFriendlyName & ":\ is associated with another installation of HappyFish." & _
                                                        vbCrLf & "You will not be able to synchronize this device without associating it with this" & vbCrLf & "installation via the synchronization panel." & vbCrLf & vbCrLf & "Future versions of HappyFish will accommodate device profiles with multiple" & vbCrLf & "synchronization source relationships.", "Device - " & DeviceFriendlyName & ":\", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                End If

                                PortableDevice.Close()
                                PortableDevice = Nothing

                            End If


                        Catch ex As Exception

                        Finally
                            If Not PortableDevice Is Nothing Then
                                Try
                                    PortableDevice.Close()
                                Catch
                                End Try
                                PortableDevice = Nothing
                            End If
                        End Try
                        Interlocked.Increment(DeviceIndex)
                    End While
                Else
                    'NO MTP DEVICES TO CONNECT TO
                End If

                If Not DeviceManager Is Nothing Then
                    DeviceManager = Nothing
                End If

            End If
            _isScanningForNewDevices = False
        End If
    End Sub

    ''' <summary>
    ''' Falls back to "unknown" when the friendly name can't be read, so the warning dialog still
    ''' has a name to show.
    ''' </summary>
    Private Function GetMTPDeviceFriendlyName(ByVal pContent As PortableDeviceApiLib.IPortableDeviceContent) As String
        Dim RetVal As String = "unknown"

        Dim DeviceProperties As IPortableDeviceProperties = Nothing
        pContent.Properties(DeviceProperties)

        Dim PropKeys As IPortableDeviceKeyCollection = New PortableDeviceTypesLib.PortableDeviceKeyCollection
        PropKeys.Add(PortableDevicePKeys.WPD_DEVICE_FRIENDLY_NAME)

        Dim RequestedPropValues As IPortableDeviceValues = Nothing
        DeviceProperties.GetValues("DEVICE", PropKeys, RequestedPropValues)

        Try
            RequestedPropValues.GetStringValue(PortableDevicePKeys.WPD_DEVICE_FRIENDLY_NAME, RetVal)
        Catch ex As Exception
            Console.WriteLine("error getting device friendly name----------------------------------------")
            Console.WriteLine(ex.ToString)
        End Try

        Return RetVal
    End Function

    ''' <summary>
    ''' Unlike GetMTPDeviceFriendlyName, this has no Try. A failed read throws to the caller, and
    ''' during the scan that skips the device. "DEVICE" is the WPD root object.
    ''' </summary>
    Private Function GetDeviceStringProperty(ByVal pContent As PortableDeviceApiLib.IPortableDeviceContent, ByVal propToGet As PortableDeviceApiLib._tagpropertykey) As String
        Dim DeviceProperties As IPortableDeviceProperties = Nothing
        pContent.Properties(DeviceProperties)

        Dim PropKeys As IPortableDeviceKeyCollection = New PortableDeviceTypesLib.PortableDeviceKeyCollection
        PropKeys.Add(propToGet)

        Dim PropValues As IPortableDeviceValues = New PortableDeviceTypesLib.PortableDeviceValues
        DeviceProperties.GetValues("DEVICE", PropKeys, PropValues)

        Dim RetVal As String = ""
        PropValues.GetStringValue(propToGet, RetVal)

        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the text of the first hf.dat found in the root of any storage object. Returns
    ''' Nothing when the device is Nothing, has no storage or holds no such file.
    ''' </summary>
    Private Function GetMTPDeviceTag(ByVal pDevice As PortableDeviceApiLib.PortableDevice) As String
        'This function should iterate through every object in the root of the storage objects on the specified device.
        'Any/all root objects found whose name is "hf.dat" should be read.
        If pDevice Is Nothing Then
            Return Nothing
        Else
            Dim TagContents As String = Nothing

            '------------ get the top level storage folders
            Dim DeviceProperties As IPortableDeviceProperties = Nothing
            Dim DeviceResources As PortableDeviceApiLib.IPortableDeviceContent
            pDevice.Content(DeviceResources)
            DeviceResources.Properties(DeviceProperties)

            Dim PropKeys As IPortableDeviceKeyCollection = New PortableDeviceTypesLib.PortableDeviceKeyCollection
            PropKeys.Add(PortableDevicePKeys.WPD_OBJECT_ORIGINAL_FILE_NAME)
            PropKeys.Add(PortableDevicePKeys.WPD_FUNCTIONAL_OBJECT_CATEGORY)

            ' Fills _storageIDList by walking the whole object tree from the root; only
            ' storage-category objects are added.
            _storageIDList.Clear()
            GetMTPStorageObjectIDList("DEVICE", DeviceResources, DeviceProperties, PropKeys)

            If _storageIDList.Count > 0 Then

                ''--------------now iterate through each of the storage objects and look for an hf.dat file in its root
                Dim StorageObjectIndex As Integer = 0
                While StorageObjectIndex < _storageIDList.Count
                    ' A failure on one storage object is written to the console and the search
                    ' continues with the next.
                    Try
                        Dim StorageObjectContents As PortableDeviceApiLib.IEnumPortableDeviceObjectIDs
                        ' Only direct children of each storage object are enumerated, so a tag
                        ' file in a subfolder is not found.
                        DeviceResources.EnumObjects(0, _storageIDList(StorageObjectIndex), Nothing, StorageObjectContents)

                        Dim fetched As UInt32 = 0
                        Do
                            Dim rgelt As String
                            StorageObjectContents.Next(1, rgelt, fetched)
                            If fetched > 0 Then
                                Dim ThisObjectName As String = GetMTPOriginalFileName(rgelt, DeviceResources, DeviceProperties)
                                If Not ThisObjectName = Nothing AndAlso ThisObjectName.ToLower = "hf.dat" Then
                                    Dim pResources As IPortableDeviceResources
                                    DeviceResources.Transfer(pResources)

                                    Console.WriteLine("tag object id = " & rgelt)

                                    TagContents = GetMTPDeviceTagContents(rgelt, pResources)

                                    ' Exit While stops at the first hf.dat, even if other storage
                                    ' objects also hold one.
                                    Exit While
                                End If
                            End If
                        Loop While fetched > 0
                    Catch ex As Exception
                        Console.WriteLine(ex.ToString)
                    End Try

                    Interlocked.Increment(StorageObjectIndex)
                End While

            Else
                Console.WriteLine("NO STORAGE OBJECTS FOUND ON DEVICE")
            End If

            Return TagContents
        End If

    End Function

    ''' <summary>
    ''' Depth-first recursion over every object under parentID, so the cost grows with the number of
    ''' files on the player. Storage objects are appended to _storageIDList in visiting order.
    ''' </summary>
    Private Sub GetMTPStorageObjectIDList(ByVal parentID As String, ByRef pContent As PortableDeviceApiLib.IPortableDeviceContent, ByRef deviceProperties As PortableDeviceApiLib.IPortableDeviceProperties, ByRef deviceKeyCollection As PortableDeviceApiLib.IPortableDeviceKeyCollection)

        Dim CurrentObjectProperties As IPortableDeviceValues
        Dim CurrentObjectCategoryGUID As System.Guid
        Dim CurrentObjectName As String = Nothing

        deviceProperties.GetValues(parentID, deviceKeyCollection, CurrentObjectProperties)

        Try
            CurrentObjectProperties.GetGuidValue(PortableDevicePKeys.WPD_FUNCTIONAL_OBJECT_CATEGORY, CurrentObjectCategoryGUID)
            If CurrentObjectCategoryGUID = PortableDeviceGuids.WPD_FUNCTIONAL_CATEGORY_STORAGE Then
                _storageIDList.Add(parentID)
            End If
        Catch ex As Exception
            'If WPD_FUNCTIONAL_OBJECT_CATEGORY is not included in the listing for this object, then this object is not a storage object
        End Try
        ' Enumeration errors end the walk for that branch silently, without affecting sibling
        ' objects.
        Try
            Dim ChildObjects As PortableDeviceApiLib.IEnumPortableDeviceObjectIDs
            pContent.EnumObjects(0, parentID, Nothing, ChildObjects)

            Dim numObjectsFetched As UInteger = 0
            Dim nextObjectBuffer As String
            Do
                ChildObjects.Next(1, nextObjectBuffer, numObjectsFetched)
                If numObjectsFetched > 0 Then
                    GetMTPStorageObjectIDList(nextObjectBuffer, pContent, deviceProperties, deviceKeyCollection)
                End If
            Loop While numObjectsFetched > 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when the object has no readable original-file-name property.
    ''' </summary>
    Private Function GetMTPOriginalFileName(ByVal objectID As String, ByRef pContent As PortableDeviceApiLib.IPortableDeviceContent, ByRef deviceProperties As PortableDeviceApiLib.IPortableDeviceProperties) As String
        'this fetches the WPD_OBJECT_ORIGINAL_FILE_NAME property of the specified device object

        Dim PropKeys As IPortableDeviceKeyCollection = New PortableDeviceTypesLib.PortableDeviceKeyCollection
        PropKeys.Add(PortableDevicePKeys.WPD_OBJECT_ORIGINAL_FILE_NAME)

        Dim PropValues As PortableDeviceApiLib.IPortableDeviceValues
        deviceProperties.GetValues(objectID, PropKeys, PropValues)

        Dim RetVal As String = Nothing
        Try
            PropValues.GetStringValue(PortableDevicePKeys.WPD_OBJECT_ORIGINAL_FILE_NAME, RetVal)
            If RetVal <> "" Then
                Return RetVal
            End If
        Catch ex As Exception

        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the ASCII text of the object's resource stream, or Nothing if any step throws;
    ''' errors go only to the console.
    ''' </summary>
    Private Function GetMTPDeviceTagContents(ByVal objectID As String, ByRef pResources As PortableDeviceApiLib.IPortableDeviceResources) As String

        Dim RetVal As String = Nothing
        Dim fileStream As ComStream = Nothing
        Dim pResourceStream As PortableDeviceApiLib.IStream = Nothing
        Dim bytesRead As Integer

        Try
            Dim pKeyCollection As PortableDeviceApiLib.IPortableDeviceKeyCollection
            pResources.GetSupportedResources(objectID, pKeyCollection)

            Dim NumResourceProperties As UInteger = 0
            pKeyCollection.GetCount(NumResourceProperties)

            Dim ResourceIndex As Integer = 0
            ' Each supported resource opens a stream into pResourceStream, so the stream read
            ' below is the one for the last resource in the collection.
            While ResourceIndex < NumResourceProperties
                Dim rscProperty As New _tagpropertykey
                pKeyCollection.GetAt(ResourceIndex, rscProperty)

                Dim readAmount As UInt32 = 128
                Dim offset As UInt32 = 0

                pResources.GetStream(objectID, rscProperty, offset, readAmount, pResourceStream)
                Interlocked.Increment(ResourceIndex)
            End While

            fileStream = New ComStream(pResourceStream)
            ' Buffer(100) declares 101 bytes and each read asks for at most 100. Reading stops
            ' once a pass returns fewer than 100 bytes.
            Dim Buffer(100) As Byte
            bytesRead = 0

            Do
                bytesRead = fileStream.Read(Buffer, 0, Buffer.Length - 1)
                RetVal &= System.Text.Encoding.ASCII.GetString(Buffer, 0, bytesRead)
                If bytesRead < Buffer.Length - 1 Then
                    bytesRead = 0
                End If
            Loop While bytesRead > 0

        Catch ex As Exception
            Console.WriteLine("Error at GetMTPDeviceTagContents")
            Console.WriteLine(ex.ToString)
        Finally
            ' The ComStream is closed in Finally so the device stream is released even when
            ' reading fails.
            If Not fileStream Is Nothing Then
                fileStream.Close()
                fileStream.Dispose()
            End If

            If Not pResourceStream Is Nothing Then
                pResourceStream = Nothing
            End If
        End Try

        Return RetVal
    End Function

    ''' <summary>
    ''' Shows the FeedsPanel
    ''' </summary>
    ''' <param name="IsStartup">Indicates a call on application startup</param>
    ''' <remarks>Prior to calling this method with IsStartup as True, restoreDockingConfig should be called once
    ''' for each tool window to restore persisted tool window configuration</remarks>
    Private Sub ShowFeedsPanel(ByVal IsStartup As Boolean)
        If IsStartup Then

            ' A closed tool window is disposed, so on startup it is recreated before the saved
            ' dock state is applied.
            If _persistentFeedPanel.IsDisposed Then
                _persistentFeedPanel = New FeedsPanel(Me)
            End If

            _persistentFeedPanel.ShowHint = CType(My.Settings.feedPanelDockState, Global.WeifenLuo.WinFormsUI.DockState)
            _persistentFeedPanel.Show(_dockPanel)
        Else
            ' Outside startup, the call only flips the pin state of the existing panel.
            _persistentFeedPanel.DockState = ToggleDockContentState(_persistentFeedPanel.DockState)
            _persistentFeedPanel.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Shows the FeedItemsPanel
    ''' </summary>
    ''' <param name="IsStartup">Indicates a call on application startup</param>
    ''' <remarks>Prior to calling this method with IsStartup as True, restoreDockingConfig should be called once
    ''' for each tool window to restore persisted tool window configuration</remarks>
    Private Sub ShowPersistantFeedItemsPanel(ByVal IsStartup As Boolean)
        If IsStartup Then
            If _persistentFeedItemsPanel.IsDisposed Then
                _persistentFeedItemsPanel = New FeedItemsPanel(Me, False, False)
            End If

            _persistentFeedItemsPanel.ShowHint = CType(My.Settings.feedItemPanelDockState, Global.WeifenLuo.WinFormsUI.DockState)
            _persistentFeedItemsPanel.Show(_dockPanel)
        Else
            _persistentFeedItemsPanel.DockState = ToggleDockContentState(_persistentFeedItemsPanel.DockState)
            _persistentFeedItemsPanel.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Shows the DownloadMonitorPanel 
    ''' </summary>
    ''' <param name="IsStartup">Indicates a call on application startup</param>
    ''' <remarks>Prior to calling this method with IsStartup as True, restoreDockingConfig should be called once
    ''' for each tool window to restore persisted tool window configuration</remarks>
    Private Sub ShowDownloadMonitorPanel(ByVal IsStartup As Boolean)
        If IsStartup Then

            If _persistentDownloadMonitorPanel.IsDisposed Then
                _persistentDownloadMonitorPanel = New DownloadMonitorPanel(Me)
            End If

            _persistentDownloadMonitorPanel.ShowHint = CType(My.Settings.downloadPanelDockState, Global.WeifenLuo.WinFormsUI.DockState)
            _persistentDownloadMonitorPanel.Show(_dockPanel)
        Else
            _persistentDownloadMonitorPanel.DockState = ToggleDockContentState(_persistentDownloadMonitorPanel.DockState)
            _persistentDownloadMonitorPanel.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Shows the SynchronizationPanel
    ''' </summary>
    ''' <param name="IsStartup">Indicates a call on application startup</param>
    ''' <remarks>Prior to calling this method with IsStartup as True, restoreDockingConfig should be called once
    ''' for each tool window to restore persisted tool window configuration</remarks>
    Private Sub ShowSynchronizationPanel(ByVal IsStartup As Boolean)
        If IsStartup Then

            If _persistentSynchronizationPanel.IsDisposed Then
                _persistentSynchronizationPanel = New SynchronizationPanel(Me)
            End If

            _persistentSynchronizationPanel.ShowHint = CType(My.Settings.syncPanelDockState, Global.WeifenLuo.WinFormsUI.DockState)
            _persistentSynchronizationPanel.Show(_dockPanel)
        Else
            _persistentSynchronizationPanel.DockState = ToggleDockContentState(_persistentSynchronizationPanel.DockState)
            _persistentSynchronizationPanel.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Given a panel's actual DockState, calculates the toggled DockState.
    ''' For example, given DockState.DockRightAutoHide, the return value will
    ''' be DockState.DockRight
    ''' </summary>
    ''' <param name="State">A DockContent's current DockState</param>
    ''' <returns>The value of State after the current pin state has been toggled.</returns>
    ''' <remarks></remarks>
    Private Function ToggleDockContentState(ByVal State As WeifenLuo.WinFormsUI.DockState) As WeifenLuo.WinFormsUI.DockState
        ' Docked and auto-hide states swap in pairs. Float becomes Document with no way back, and
        ' Document or any other state is returned unchanged.
        Select Case State
            Case DockState.DockRight
                Return DockState.DockRightAutoHide
            Case DockState.DockRightAutoHide
                Return DockState.DockRight
            Case DockState.DockLeft
                Return DockState.DockLeftAutoHide
            Case DockState.DockLeftAutoHide
                Return DockState.DockLeft
            Case DockState.DockTop
                Return DockState.DockTopAutoHide
            Case DockState.DockTopAutoHide
                Return DockState.DockTop
            Case DockState.DockBottom
                Return DockState.DockBottomAutoHide
            Case DockState.DockBottomAutoHide
                Return DockState.DockBottom
            Case DockState.Float
                Return DockState.Document
            Case Else
                Return State
        End Select
    End Function


    ''' <summary>
    ''' Shows the ApplicationPreferencesPanel
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowApplicationPreferencesPanel()
        Dim appPrefs As New ApplicationPreferencesPanel(Me)
        appPrefs.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the OPMLPanel 
    ''' </summary>
    Private Sub ShowOPMLPanel()
        ' Recreated when closed, since a disposed viewer can't be shown again.
        If _persistentOPMLViewer.IsDisposed Then
            _persistentOPMLViewer = New OPMLViewer(Me)
        End If

        ' In DockingMdi mode the viewer must become an MDI child and use the plain Show; otherwise
        ' it is docked as a document.
        If _dockPanel.DocumentStyle = DocumentStyles.DockingMdi Then
            _persistentOPMLViewer.MdiParent = Me
            _persistentOPMLViewer.Show()
        Else
            _persistentOPMLViewer.Show(_dockPanel, DockState.Document)
        End If
    End Sub

    ''' <summary>
    ''' This method takes a selected treenode and finds the first open FeedItemsPanel in a 
    ''' non-document state which cancbe focused and shows the items contained in the selected
    ''' treenode in that panel.  If no such panel remains, then the persistent FeedItemsPanel
    ''' is focused, it shows the selected node's items and deselects any items which might 
    ''' have been selected when it lost its focus.
    ''' </summary>
    ''' <param name="tn">a treenode in the feeds treeview</param>
    ''' <remarks></remarks>
    Public Sub ShowFeedInActiveFeedItemsPanel(ByRef tn As System.Windows.Forms.TreeNode)
        Dim ItemsShown As Boolean = False
        For Each dc As DockContent In _dockPanel.Contents
            ' The type must match exactly, so subclasses of FeedItemsPanel are skipped. Every
            ' focusable match receives the node, not only the first.
            If dc.GetType.Equals(GetType(FeedItemsPanel)) AndAlso dc.CanFocus Then
                CType(dc, FeedItemsPanel).ShowFeedItems(tn, True)
                ItemsShown = True
            End If
        Next

        'Show the feed in the persistent items panel is no active FIP was located in the above routine
        If Not ItemsShown Then
            _persistentFeedItemsPanel.Activate()
            _persistentFeedItemsPanel.ShowFeedItems(tn, True)
        End If
    End Sub

    ''' <summary>
    ''' This method is called from the contextmenu of the feeds treeview.  When called, a 
    ''' new instance of a FeedItemsPanel is created and called with a reference to the TreeNode 
    ''' whose items it shows.
    ''' </summary>
    ''' <param name="tn">a treenode in the feeds treeview</param>
    ''' <remarks></remarks>
    Public Sub ShowFeedInNewViewer(ByRef tn As System.Windows.Forms.TreeNode)
        Dim newFIP As New FeedItemsPanel(Me, tn, True)
        newFIP.CloseButton = True

        If _dockPanel.DocumentStyle = DocumentStyles.DockingMdi Then
            newFIP.MdiParent = Me
            newFIP.Show()
        Else
            newFIP.Show(_dockPanel)
        End If
    End Sub

    ''' <summary>
    ''' This method closes all open FeedItemsPanels except the persistent FeedItemsPanel
    ''' to save the global state of these dock windows.  Technically, it is also possible
    ''' to make a non-persistent FeedItemsPanel the persistant one.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CloseAllTabs()
        Dim l As New List(Of DockContent)

        ' Panels are gathered first and closed afterwards because closing removes them from
        ' _dockPanel.Contents, which would break the enumeration.
        For Each dc As DockContent In _dockPanel.Contents
            If dc.GetType.Equals(GetType(FeedItemsPanel)) AndAlso Not dc Is _persistentFeedItemsPanel Then
                l.Add(CType(dc, FeedItemsPanel))
            End If
        Next

        For Each dc As DockContent In l
            dc.Close()
        Next
    End Sub

    ''' <summary>
    ''' This method allows closing specific tabs (like all the tabs except the current item)
    ''' </summary>   
    ''' <remarks></remarks>
    Public Sub CloseAllTabs(ByVal PanelToKeep As DockContent)
        Dim l As New List(Of DockContent)

        ' Same rule as the overload above, and PanelToKeep is also left open.
        For Each dc As DockContent In _dockPanel.Contents
            If dc.GetType.Equals(GetType(FeedItemsPanel)) AndAlso Not dc Is _persistentFeedItemsPanel AndAlso Not dc Is PanelToKeep Then
                l.Add(CType(dc, FeedItemsPanel))
            End If
        Next

        For Each dc As DockContent In l
            dc.Close()
        Next
    End Sub

    ''' <summary>
    ''' This method creates a new instance of a FeedItemsPanel and displays its title
    ''' as specified in the FIPTitle parameter
    ''' </summary>
    ''' <param name="FIPTitle">The text to use as the title of this new panel.</param>
    ''' <returns>A reference to the new FeedItemsPanel</returns>
    ''' <remarks>This method alone will have no effect if the panel created is not subsequently
    ''' displayed to the user using the .Show method as is demonstrated in ShowFeedInNewViewer(tn)</remarks>
    Private Function CreateNewFeedItemsPanel(ByVal FIPTitle As String) As FeedItemsPanel
        Dim newFIP As New FeedItemsPanel(Me, False, True)
        newFIP.Text = FIPTitle
        newFIP.TabText = FIPTitle
        Return newFIP
    End Function

End Class
