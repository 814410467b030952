''' <summary>
''' A Windows Forms panel that lets the user pick a device profile, sort each feed's sync mode for
''' that device into three lists and a tree, and start and track device syncs. Load turns the main
''' form's plugin types into one instance each and builds the device drop-down from the devices
''' table, tagging each item with a TSMITag that pairs the row with the plugin instance whose
''' DeviceType matches. Selecting a device copies its tag into _selectedDevice and redraws the four
''' panels from every feed's SyncProfileType; drags and context menus move feeds between panels and
''' turn on profile edit mode, and SaveDeviceSettings writes the panels back into the feeds. Mount,
''' connection and new-material events set drive letters and may call ManageDeviceSynchronization,
''' which runs the plugin's Synchronize on a delegate thread and comes back to the UI thread in
''' DeviceSyncComplete. _devicesBeingSynched is the shared state that blocks profile edits and a
''' second sync of a device that is already syncing.
''' </summary>
Public Class SynchronizationPanel
    Implements HFInterfaces.IParent

#Region "Frm Variables"
    ''' <summary>
    ''' The main form that owns this panel; the panel reads the feed list, the dataset, the app
    ''' settings and the plugin types from it, and shows sync progress on its toolbar.
    ''' </summary>
    Public _caller As frmMain
    Private _deviceTagState As DeviceTagStates = DeviceTagStates.CleanDevice
    ''' <summary>
    ''' The device the panels show, held as a separate TSMITag that SelectDevice builds from the
    ''' chosen menu item rather than the item's own tag, so later changes to a menu tag's drive
    ''' letter reach it only where code copies them. Nothing when no device is selected or after a
    ''' disassociation.
    ''' </summary>
    Private _selectedDevice As TSMITag
    ''' <summary>
    ''' One instance per plugin type, made in GetPlugins. CastDevice hands out these same objects
    ''' for every matching devices row and removes any that throw.
    ''' </summary>
    Private _pluginTypeInstances As New List(Of HFInterfaces.IDevice)
    ''' <summary>
    ''' Devices with a sync in progress. Manual syncs queue _selectedDevice; automatic ones queue the
    ''' tag of the menu item. Contains, LastIndexOf and Remove compare tags by their devices row, so
    ''' either finds the device whichever object was queued.
    ''' </summary>
    Private _devicesBeingSynched As New List(Of TSMITag)
    ''' <summary>
    ''' True once the panels hold changes not yet written to the feeds; SelectDevice and a manual
    ''' sync ask to save while it is set.
    ''' </summary>
    Private _editingSyncProfile As Boolean = False
    ''' <summary>
    ''' Set by KeyDown and read by the KeyPress that follows for the same key, to drop characters
    ''' that are not digits.
    ''' </summary>
    Private _nonNumberEntered As Boolean = False
    ''' <summary>
    ''' True from the start of a tree-node drag until a drop handler clears it; while set,
    ''' AfterSelect leaves _selectedNode alone.
    ''' </summary>
    Private _draggingNode As Boolean = False
    Private _selectedNode As TreeNode
    ''' <summary>
    ''' Set when a list-item drag starts; while set, ItemSelectionChanged does not move
    ''' _selectedLVI.
    ''' </summary>
    Private _draggingLVI As Boolean = False
    ''' <summary>
    ''' The Recent Items entry the item-count menu and text boxes act on, set by right-click or by
    ''' selection.
    ''' </summary>
    Private _selectedLVI As ListViewItem
#End Region

#Region "Frm Enums and Delegates"
    Private Enum DeviceTagStates
        CleanDevice = 0
        CreatedNewTag = 1
        CurrentlyAssociated = 2
        AssociatedElsewhere = 3
        IncompletePreviousAssociation = 4
        ErrorState = 5
    End Enum
    Private Enum ListViewControlNames
        UnassignedItems = 0
        AllItems = 1
        RecentItems = 2
    End Enum
    ''' <summary>
    ''' Signature of SynchronizeDevice, so ManageDeviceSynchronization can start it with BeginInvoke
    ''' on a thread-pool thread.
    ''' </summary>
    Public Delegate Sub SynchronizeDeviceDelegate(ByVal sender As Object, ByRef DeviceToSync As TSMITag, ByVal IsManual As Boolean, ByRef ftc() As HFInterfaces.ILocalFeed)
    ''' <summary>
    ''' Lets SyncNewMaterialToWaitingDevices re-enter itself on the UI thread through Invoke.
    ''' </summary>
    Public Delegate Sub SyncNewMaterialToWaitingDevicesDelegate(ByVal sender As Object)
    ''' <summary>
    ''' Lets the worker thread in SynchronizeDevice hand DeviceSyncComplete to the UI thread through
    ''' Invoke.
    ''' </summary>
    Public Delegate Sub DeviceSyncCompleteDelegate(ByVal DeviceToSync As TSMITag)
    ''' <summary>
    ''' The tag carried by each device menu item, by each cancel-sync menu item and by
    ''' _selectedDevice. Mount code sets DriveLetter to the reported letter, or to "0" for
    ''' single-instance and connected devices; sync checks treat a letter equal to Nothing as not
    ''' mounted.
    ''' </summary>
    Public Class TSMITag
        Public DriveLetter As Char
        Public DataRow As HappyFishDataSource.dsHappyFish.devicesRow
        Public Device As HFInterfaces.IDevice

        ''' <summary>
        ''' Used for rows whose mount state is not known yet, such as every item
        ''' RefreshDevicesDropDown builds.
        ''' </summary>
        Public Sub New(ByVal DeviceOfInterest As HFInterfaces.IDevice, ByVal DevicesDataRow As HappyFishDataSource.dsHappyFish.devicesRow)
            Device = DeviceOfInterest
            DataRow = DevicesDataRow
            DriveLetter = ""
        End Sub
        ''' <summary>
        ''' Used by SelectDevice to copy a menu tag's drive letter into _selectedDevice.
        ''' </summary>
        Public Sub New(ByVal DeviceOfInterest As HFInterfaces.IDevice, ByVal DevicesDataRow As HappyFishDataSource.dsHappyFish.devicesRow, ByVal DriveDesignation As Char)
            Device = DeviceOfInterest
            DataRow = DevicesDataRow
            DriveLetter = DriveDesignation
        End Sub

        ''' <summary>Tags for the same devices row stand for the same device.</summary>
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            ' A Nothing argument or any object that is not a TSMITag gives False; the Device field
            ' plays no part, so tags holding different plugin objects still match on the same row.
            Return TypeOf obj Is TSMITag AndAlso CType(obj, TSMITag).DataRow Is DataRow
        End Function

        ''' <summary>
        ''' Hashes the same row reference Equals compares, so tags that are equal hash alike.
        ''' </summary>
        Public Overrides Function GetHashCode() As Integer
            Return DataRow.GetHashCode()
        End Function

    End Class

#End Region

#Region "Frm Events"
    ''' <summary>
    ''' Only stores the caller; every list is filled in Load, because the fill methods read the
    ''' caller's feeds and settings.
    ''' </summary>
    Public Sub New(ByVal caller As frmMain)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        _caller = caller


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The order matters: GetPlugins must run before RefreshDevicesDropDown, because CastDevice
    ''' matches rows against _pluginTypeInstances. The fill calls define the columns that
    ''' ShowDeviceSettings later refills with items, and the widths are set last so they see the
    ''' item counts.
    ''' </summary>
    Private Sub SynchronizationPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Grab main icon and add to the form
        Me.Icon = System.Drawing.Icon.FromHandle(CType(Me.ilIcon.Images(0), System.Drawing.Bitmap).GetHicon)

        'Build the interface
        GetPlugins()
        FillUnassingedListView()
        FillAllContentListView()
        FillRecentItemListView()

        RefreshDevicesDropDown()

        DistributeWidthBetweenPanels()

    End Sub

    ''' <summary>
    ''' Sizes the four panels only while the main form is in the Normal window state. Each empty
    ''' panel gets a fixed sixth of the width, and the rest is split evenly among the non-empty
    ''' ones. Example: width 1200 gives a sixth of 200; with Unassigned and the tree empty, each of
    ''' them gets 200, and the other two share 800 for 400 each. Each list's first column is then
    ''' sized to its text but never narrower than its panel less 4.
    ''' </summary>
    Private Sub DistributeWidthBetweenPanels()

        Dim formWidth As Integer
        Dim listViewWidth As Integer

        If (Not _caller Is Nothing) AndAlso (_caller.WindowState = FormWindowState.Normal) Then
            formWidth = Me.Width
            ' "/" divides as Double and the assignment rounds to the nearest Integer, so a width
            ' of 1000 gives 166.67, stored as 167.
            listViewWidth = formWidth / 6
            Dim panels As Integer = 4
            Dim lv1Width As Integer = 0
            Dim lv2Width As Integer = 0
            Dim lv3Width As Integer = 0
            Dim tvWidth As Integer = 0
            ' An empty panel keeps the fixed share, and it is taken out of the width and the panel
            ' count left for the others.
            If Me.lvContentUnassigned.Items.Count = 0 Then
                lv1Width = listViewWidth
                panels -= 1
                formWidth -= listViewWidth
            End If
            If Me.lvContentAll.Items.Count = 0 Then
                lv2Width = listViewWidth
                panels -= 1
                formWidth -= listViewWidth
            End If
            If Me.lvContentRecentItems.Items.Count = 0 Then
                lv3Width = listViewWidth
                panels -= 1
                formWidth -= listViewWidth
            End If
            If Me.tvContentSelected.Nodes.Count = 0 Then
                tvWidth = listViewWidth
                panels -= 1
                formWidth -= listViewWidth
            End If
            ' A panel that was not empty above still has 0 here, so it gets its even share of what
            ' is left.
            If lv1Width = 0 Then lv1Width = formWidth / panels
            Try
                ' A width of -1 sizes the column to its longest item; any failure here, such as a
                ' missing column, is swallowed so the panel widths below are still applied.
                Me.lvContentUnassigned.Columns.Item(0).Width = -1 'AutoSize Might Not be Working on Vista 
                If Me.lvContentUnassigned.Columns.Item(0).Width < (lv1Width - 4) Then
                    Me.lvContentUnassigned.Columns.Item(0).Width = (lv1Width - 4)
                End If
            Catch ex As Exception

            End Try

            If lv2Width = 0 Then lv2Width = formWidth / panels
            Try
                Me.lvContentAll.Columns.Item(0).Width = -1 'AutoSize Might Not be Working on Vista 
                If Me.lvContentAll.Columns.Item(0).Width < (lv2Width - 4) Then
                    Me.lvContentAll.Columns.Item(0).Width = (lv2Width - 4)
                End If
            Catch ex As Exception

            End Try

            If lv3Width = 0 Then lv3Width = formWidth / panels
            Try
                Me.lvContentRecentItems.Columns.Item(0).Width = -1 'AutoSize Might Not be Working on Vista 
                If Me.lvContentRecentItems.Columns.Item(0).Width < (lv3Width - 4) Then
                    Me.lvContentRecentItems.Columns.Item(0).Width = (lv3Width - 4)
                End If
            Catch ex As Exception

            End Try

            If tvWidth = 0 Then tvWidth = formWidth / panels

            ' The panel widths are applied only after all four shares are known.
            Me.pnlContentUnassigned.Width = lv1Width
            Me.pnlContentAll.Width = lv2Width
            Me.pnlContentDays.Width = lv3Width
            Me.pnlContentSelected.Width = tvWidth
        End If

    End Sub

    ''' <summary>
    ''' Only flips the flag and shows or hides the save and cancel buttons with their separators. It
    ''' neither saves nor reloads anything; callers do that themselves.
    ''' </summary>
    Private Sub SwitchToSyncProfileEditMode(ByVal ToEditMode As Boolean)
        'Here we switch back and forth between the standard and profile edit modes so that the interface
        'changes accordingly. When an edit mode is active, we allow certain operations such as drag and
        'drop to move between lists take place.

        _editingSyncProfile = ToEditMode

        Me.sepLeftButtons.Visible = _editingSyncProfile
        Me.btnSaveProfileSettings.Visible = _editingSyncProfile
        Me.btnCancelProfileChanges.Visible = _editingSyncProfile
        Me.sepRightButtons.Visible = _editingSyncProfile
    End Sub

    ''' <summary>
    ''' Stripes only the top-level feed nodes by index; child item nodes keep their colours.
    ''' </summary>
    Private Sub AlternateTreeViewItemBackground(ByVal tv As TreeView)
        Try
            tv.BeginUpdate()
            For Each tn As TreeNode In tv.Nodes
                If tn.Index Mod 2 = 0 Then
                    tn.BackColor = Color.AliceBlue
                Else
                    tn.BackColor = Color.White
                End If
            Next
            tv.EndUpdate()
            tv.Update()
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stripes list rows by index, choosing the colour by control name: the All and Recent lists
    ''' use AliceBlue and the others WhiteSmoke. The All list starts with white on even rows while
    ''' the others start with the tint, which puts the two patterns out of step. Any error is
    ''' swallowed.
    ''' </summary>
    Private Sub AlternateListViewItemBackground(ByVal lv As ListView)
        Try

            Dim tmpColor As Color
            If lv.Name = lvContentRecentItems.Name Or lv.Name = lvContentAll.Name Then
                tmpColor = Color.AliceBlue
            Else
                tmpColor = Color.WhiteSmoke
            End If
            lv.BeginUpdate()
            For Each lvi As ListViewItem In lv.Items
                If lv.Name = lvContentAll.Name Then
                    If lvi.Index Mod 2 = 0 Then
                        lvi.BackColor = Color.White
                    Else
                        lvi.BackColor = tmpColor
                    End If
                Else
                    If lvi.Index Mod 2 = 0 Then
                        lvi.BackColor = tmpColor
                    Else
                        lvi.BackColor = Color.White
                    End If
                End If
            Next
            lv.EndUpdate()
            lv.Update()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Frm Mtds"
    ''' <summary>
    ''' Builds the Unassigned list with its single column and lists every feed, tagged with its
    ''' Integer FeedID, which SaveDeviceSettings and the drop handlers cast back. ShowDeviceSettings
    ''' later clears only the items, so the column defined here stays.
    ''' </summary>
    Private Sub FillUnassingedListView()
        With Me.lvContentUnassigned
            'Begin the updating process
            .BeginUpdate()
            .Items.Clear()
            .Columns.Clear()

            .View = View.Details
            .FullRowSelect = True
            .CheckBoxes = False
            'set the sorting on the control.
            .Sorting = System.Windows.Forms.SortOrder.Ascending
            'Declare column headings
            .Columns.Add("Unassigned Feeds", 200, HorizontalAlignment.Left)
            'Populate the list
            For i As Integer = 0 To _caller._allFeeds.Count - 1
                Dim lvi As New ListViewItem(_caller._allFeeds(i).Title)
                lvi.Tag = _caller._allFeeds(i).FeedID
                .Items.Add(lvi)
            Next
            'End the updating process.
            .EndUpdate()
            .Update()
        End With
        AlternateListViewItemBackground(lvContentUnassigned)
    End Sub
    ''' <summary>
    ''' Only sets up the column and view of the All Items list; items come from ShowDeviceSettings.
    ''' </summary>
    Private Sub FillAllContentListView()
        With Me.lvContentAll
            'Begin the updating process
            .BeginUpdate()
            .Items.Clear()
            .Columns.Clear()

            .View = View.Details
            .FullRowSelect = True
            .CheckBoxes = False
            'set the sorting on the control.
            .Sorting = System.Windows.Forms.SortOrder.Ascending
            'Declare column headings
            .Columns.Add("All Items", 200, HorizontalAlignment.Left)

            'End the updating process.
            .EndUpdate()
            .Update()
        End With
    End Sub
    ''' <summary>
    ''' Only sets up the column and view of the Recent Items list; items and their count suffixes
    ''' come from ShowDeviceSettings.
    ''' </summary>
    Private Sub FillRecentItemListView()
        With Me.lvContentRecentItems
            'Begin the updating process
            .BeginUpdate()
            .Items.Clear()
            .Columns.Clear()

            .View = View.Details
            .FullRowSelect = True
            .CheckBoxes = False
            'set the sorting on the control.
            .Sorting = System.Windows.Forms.SortOrder.Ascending
            'Declare column headings
            .Columns.Add("Recent Items", 200, HorizontalAlignment.Left)

            'End the updating process.
            .EndUpdate()
            .Update()
        End With
    End Sub

    ''' <summary>
    ''' Makes one plugin instance per type and adds a menu item for it. These items are tagged with
    ''' the IDevice itself, not a TSMITag, and the add-device click handler and CastDevice's
    ''' disabling loop cast them back that way.
    ''' </summary>
    Private Sub GetPlugins()
        'Loop through and instantiate all plugin types enabling them to be used for device syncing
        For iPlugs As Integer = 0 To _caller._plugins.Length - 1
            Dim plugin As HFInterfaces.IDevice = CType(PluginService.CreateInstance(_caller._plugins(iPlugs)), HFInterfaces.IDevice) 'Instantiate an object that implements IDevice.
            _pluginTypeInstances.Add(plugin)
            Dim tsmi As New ToolStripMenuItem(plugin.MenuText)
            tsmi.Tag = plugin
            ddbAddDevice.DropDownItems.Add(tsmi)
        Next

        ' With no plugin types there is nothing to add, so a single untagged message item is shown
        ' instead.
        If ddbAddDevice.DropDownItems.Count = 0 Then
            Dim tsmi As New ToolStripMenuItem("All device plugins are missing.")
            ddbAddDevice.DropDownItems.Add(tsmi)
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the device menu from the devices table. New tags start with no drive letter, so
    ''' mount state set on the old menu tags is gone, and only the MountSingleInstanceDevices call
    ''' at the end marks anything mounted again.
    ''' </summary>
    Public Sub RefreshDevicesDropDown()
        ddbDevices.DropDownItems.Clear()

        For Each dr As HappyFishDataSource.dsHappyFish.devicesRow In _caller._dsHF.devices

            Dim tsmi As New ToolStripMenuItem(dr.name)

            ' New never returns Nothing, so the check below always passes and every row gets an
            ' item, including rows with no matching plugin, whose tag has Device set to Nothing.
            Dim tag As New SynchronizationPanel.TSMITag(CastDevice(dr), dr)
            If Not tag Is Nothing Then
                tsmi.Tag = tag
                ' Image 1 marks an unmounted device; the mount methods switch an item to image 0.
                tsmi.Image = ilIcon.Images(1)
                ddbDevices.DropDownItems.Add(tsmi)
            End If
        Next
        ddbDevices.Enabled = ddbDevices.DropDownItems.Count > 0

        If (ddbDevices.DropDownItems.Count > 0) Then
            ddbDevices.Enabled = True

            ' The first device is picked only when none is selected. This runs SelectDevice, which
            ' redraws the panels; an existing selection is kept as it is and only its name is
            ' shown.
            If _selectedDevice Is Nothing Then
                SelectDevice(ddbDevices.DropDownItems(0))
            End If

            ddbDevices.Text = _selectedDevice.DataRow.name
        Else
            ddbDevices.Text = "(No Device Profiles)"
            ddbDevices.Enabled = False
        End If

        ' Runs after the menu is complete, since it walks every item; it can start auto-syncs.
        MountSingleInstanceDevices()
    End Sub

    ''' <summary>
    ''' Reselects the first device even when another was selected, so the panels are redrawn against
    ''' the changed feed list. With nothing selected, SelectDevice runs twice; only the first call
    ''' can show the save prompt, because it clears the edit flag.
    ''' </summary>
    Public Sub RefreshPanelAfterFeedAddOrDelete()

        If (ddbDevices.DropDownItems.Count > 0) Then
            ddbDevices.Enabled = True

            If _selectedDevice Is Nothing Then
                SelectDevice(ddbDevices.DropDownItems(0))
            End If

            SelectDevice(ddbDevices.DropDownItems(0))

            ddbDevices.Text = _selectedDevice.DataRow.name
        Else
            ddbDevices.Text = "(No Device Profiles)"
            ddbDevices.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Marks every single-instance device as mounted. CastDevice runs again for each item, so the
    ''' shared plugin instance is refilled with that item's row before its flags are read. Any of
    ''' these devices set to auto-sync starts a sync on each pass through here.
    ''' </summary>
    Private Sub MountSingleInstanceDevices()
        For Each tsmi As ToolStripMenuItem In ddbDevices.DropDownItems
            Dim tmpDevice As HFInterfaces.IDevice = CastDevice(CType(tsmi.Tag, TSMITag).DataRow)
            If (Not tmpDevice Is Nothing) AndAlso (tmpDevice.IsSingleInstanceDevice) Then
                ' "0" is a letter other than Nothing, so SelectDevice and
                ' SyncNewMaterialToWaitingDevices treat this device as mounted.
                CType(tsmi.Tag, TSMITag).DriveLetter = "0"
                tsmi.Image = ilIcon.Images(0)
                System.Console.WriteLine(tmpDevice.Name & " mounted")
                ' _selectedDevice is a copy made by SelectDevice before this mark: it takes the mark too.
                If (Not _selectedDevice Is Nothing) AndAlso (tmpDevice Is _selectedDevice.Device) Then
                    _selectedDevice.DriveLetter = "0"
                    btnManualSync.Enabled = True
                End If
                'If the device is set to autosync then start the process.
                If tmpDevice.AutoSync Then
                    ' The menu item's own tag is queued; the Equals override makes it match
                    ' _selectedDevice for the busy checks.
                    ManageDeviceSynchronization(CType(tsmi.Tag, TSMITag), False)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Finds the plugin for a row by comparing DeviceType with the row's devicetype, then
    ''' initializes it with this panel, the feeds, the dataset, the device table adapter and the
    ''' installation ID, and fills it from the row. The object returned is the shared instance from
    ''' _pluginTypeInstances, so two rows of one type get the same object, holding whichever row was
    ''' filled last. Returns Nothing when no plugin's type matches.
    ''' </summary>
    Private Function CastDevice(ByVal DataRow As HappyFishDataSource.dsHappyFish.devicesRow) As HFInterfaces.IDevice
        Dim tmpDevice As HFInterfaces.IDevice = Nothing
        Dim tmpPluginTypes As New List(Of HFInterfaces.IDevice)

        For Each plugin As HFInterfaces.IDevice In _pluginTypeInstances
            Try
                ' Every plugin is tried, so if more than one reports the same type, the last match
                ' is returned.
                If plugin.DeviceType = DataRow.devicetype Then
                    tmpDevice = plugin
                    'Pass in the obligatory things.
                    tmpDevice.Initialize(Me, _
                                     _caller._allFeeds, _
                                     _caller._dsHF, _
                                     _caller._dsConfig.taDevices, _
                                     _caller._appSettings.InstallationID)
                    'If so, cast and build it
                    tmpDevice.FillDeviceInfo(DataRow)
                End If
            Catch ex As Exception
                'If this guy can't load properly, be rid of him
                'Delete guy from the plugin types list
                tmpPluginTypes.Add(plugin)
            End Try
        Next

        If tmpPluginTypes.Count > 0 Then
            'Remove bad plugin from _pluginTypeInstances
            'Remove add menu item from ddbAddDevice
            For Each plugin As HFInterfaces.IDevice In tmpPluginTypes
                _pluginTypeInstances.Remove(plugin)
                For Each tsmi As ToolStripMenuItem In ddbAddDevice.DropDownItems
                    ' Add-device items are matched by DeviceType, so every entry for the failed
                    ' type is disabled, not just this instance's.
                    If CType(tsmi.Tag, HFInterfaces.IDevice).DeviceType = plugin.DeviceType Then
                        tsmi.Enabled = False
                    End If
                Next
            Next
        End If

        Return tmpDevice
    End Function

    ''' <summary>
    ''' Tries "MyDevice", then "MyDevice1", "MyDevice2" and so on, scanning every devices row on
    ''' each try. Example: with "MyDevice" and "MyDevice1" taken, the second pass fails on
    ''' "MyDevice1" and the third returns "MyDevice2".
    ''' </summary>
    Private Function GenerateUniqueDeviceName() As String
        Dim counter As Integer = 0
        Dim forLoop As Boolean
        Dim goodName As String = "MyDevice"
        Do
            forLoop = True
            For Each dr As HappyFishDataSource.dsHappyFish.devicesRow In _caller._dsHF.devices
                If dr.name = goodName Then forLoop = False
            Next
            If Not forLoop Then
                counter += 1
                goodName = "MyDevice" & counter
                System.Console.WriteLine(goodName)
            End If
        Loop Until forLoop

        Return (goodName)
    End Function
    ''' <summary>
    ''' Redraws all four panels for _selectedDevice, which must not be Nothing since its Device is
    ''' read at once. Each feed goes to the panel named by its SyncProfileType for this device's
    ''' DeviceID; a feed whose type matches no case shows nowhere. Items are cleared but columns
    ''' kept. The panels are resized even after the error message.
    ''' </summary>
    Private Sub ShowDeviceSettings()

        If Not _selectedDevice.Device Is Nothing Then

            lvContentUnassigned.Items.Clear()
            lvContentAll.Items.Clear()
            lvContentRecentItems.Items.Clear()
            tvContentSelected.Nodes.Clear()

            For iFCs As Integer = 0 To _caller._allFeeds.Count - 1
                ' The profile type is stored per feed and per DeviceID, so the same feed can sit
                ' in different panels for different devices.
                Select Case _caller._allFeeds(iFCs).SyncProfileType(_selectedDevice.Device.DeviceID)
                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.No

                        Dim lvi As ListViewItem = New ListViewItem(_caller._allFeeds(iFCs).Title)
                        lvi.Tag = _caller._allFeeds(iFCs).FeedID
                        lvContentUnassigned.Items.Add(lvi)

                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.All

                        Dim lvi As ListViewItem = New ListViewItem(_caller._allFeeds(iFCs).Title)
                        lvi.Tag = _caller._allFeeds(iFCs).FeedID
                        lvContentAll.Items.Add(lvi)

                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.MostRecent

                        Dim lvi As ListViewItem = New ListViewItem(_caller._allFeeds(iFCs).Title)
                        ' A count of -1 means the feed follows the app default, so the default is
                        ' shown. Example: a default of 5 and a stored -1 label the feed "News
                        ' (5)".
                        If _caller._allFeeds(iFCs).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1 Then
                            ' The " (n)" suffix is parsed back with LastIndexOf("(") by
                            ' SaveDeviceSettings and stripped by the drop handlers, so this exact
                            ' format has to stay.
                            lvi.Text &= " (" & CStr(_caller._appSettings.DefaultSyncItemCount) & ")"
                        Else
                            lvi.Text &= " (" & CStr(_caller._allFeeds(iFCs).SyncRecentCount(_selectedDevice.Device.DeviceID)) & ")"
                        End If

                        lvi.Tag = _caller._allFeeds(iFCs).FeedID
                        lvContentRecentItems.Items.Add(lvi)

                    Case HFInterfaces.ILocalFeed.SyncProfileTypes.Custom

                        Dim tn As TreeNode = New TreeNode(_caller._allFeeds(iFCs).Title)
                        tn.Tag = _caller._allFeeds(iFCs).FeedID
                        ' Only items that are not deleted and whose enclosure has downloaded get a
                        ' child node, so only these can be picked for a custom sync.
                        For lfic As Integer = 0 To _caller._allFeeds(iFCs).Items.Length - 1
                            If (Not _caller._allFeeds(iFCs).Items(lfic).Deleted) AndAlso _
                               (_caller._allFeeds(iFCs).Items(lfic).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Downloaded) Then

                                Dim tnChild As New TreeNode(_caller._allFeeds(iFCs).Items(lfic).Title)
                                ' The "lfi;" prefix sets item nodes apart from feed nodes, whose
                                ' tags are Integer FeedIDs; AfterSelect and ItemDrag test for it,
                                ' and SaveDeviceSettings strips it to get the ItemID back.
                                tnChild.Tag = "lfi;" & _caller._allFeeds(iFCs).Items(lfic).ItemID
                                ' The check box mirrors the item's stored DoSync flag for this
                                ' device.
                                tnChild.Checked = _caller._allFeeds(iFCs).Items(lfic).DoSync(_selectedDevice.Device.DeviceID)
                                tn.Nodes.Add(tnChild)
                            End If
                        Next
                        tvContentSelected.Nodes.Add(tn)

                End Select
            Next

            ' The tree is not striped here; only the three lists are.
            AlternateListViewItemBackground(lvContentUnassigned)
            AlternateListViewItemBackground(lvContentAll)
            AlternateListViewItemBackground(lvContentRecentItems)

        Else
            System.Windows.Forms.MessageBox.Show("There is a problem with this device or its associated plugin." & vbCrLf & _
                                                 "Reinstalling all plugin components and restart HappyFish.", _
                                                 "Device Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        DistributeWidthBetweenPanels()
    End Sub
    ''' <summary>
    ''' Asks first, with No as the default button; on Yes every feed resets its profile for this
    ''' DeviceID and the panels are redrawn from the feeds, which replaces any unsaved panel
    ''' changes.
    ''' </summary>
    Private Sub ResetDeviceProfile()
        Dim dr As System.Windows.Forms.DialogResult = MessageBox.Show( _
            "Are you sure you want to reset the synchronization history for" & vbCrLf & vbCrLf & _
            _selectedDevice.Device.Name & "?", _
            "Confirm Reset", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        Select Case dr
            Case Windows.Forms.DialogResult.Yes
                Cursor.Current = Cursors.WaitCursor
                For i As Integer = 0 To _caller._allFeeds.Count - 1
                    _caller._allFeeds(i).ResetDeviceProfile(_selectedDevice.Device.DeviceID)
                Next
                Me.ShowDeviceSettings()
                Cursor.Current = Cursors.Default
        End Select
    End Sub

    ''' <summary>
    ''' Writes the four panels back to the feeds for the selected device, finding each feed by the
    ''' FeedID in the item or node tag. A profile type is written only when it differs from the
    ''' stored one, and every panel is walked against the whole feed list.
    ''' </summary>
    Private Sub SaveDeviceSettings()
        'Here we save the settings
        Cursor.Current = Cursors.WaitCursor
        'First we find the unassigned listview items and set those feeds back to none.
        For Each lvi As ListViewItem In lvContentUnassigned.Items
            For i As Integer = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = CType(lvi.Tag, Integer) Then
                    If _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) <> HFInterfaces.ILocalFeed.SyncProfileTypes.No Then
                        _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) = HFInterfaces.ILocalFeed.SyncProfileTypes.No
                    End If
                End If
            Next
        Next
        For Each lvi As ListViewItem In lvContentAll.Items
            For i As Integer = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = CType(lvi.Tag, Integer) Then
                    If _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) <> HFInterfaces.ILocalFeed.SyncProfileTypes.All Then
                        _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) = HFInterfaces.ILocalFeed.SyncProfileTypes.All
                    End If
                End If
            Next
        Next
        ' The count is read from the label only when the feed is newly moved to Recent; a feed
        ' that was already MostRecent keeps its stored count, which the item-count handlers write
        ' directly.
        For Each lvi As ListViewItem In lvContentRecentItems.Items
            For i As Integer = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = CType(lvi.Tag, Integer) Then
                    If _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) <> HFInterfaces.ILocalFeed.SyncProfileTypes.MostRecent Then
                        _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) = HFInterfaces.ILocalFeed.SyncProfileTypes.MostRecent
                        ' Takes the text between the last "(" and the closing ")". Example: "News
                        ' (5)" has length 8 and "(" at index 5, so Substring(6, 8 - 5 - 2) gives
                        ' "5".
                        Dim itemCount As Integer = CType(lvi.Text.Substring(lvi.Text.LastIndexOf("(") + 1, lvi.Text.Length - lvi.Text.LastIndexOf("(") - 2), Integer)
                        ' A count equal to the current default, or 0, is stored as -1 so the feed
                        ' keeps following the default when it changes. Example: with a default of
                        ' 5, "(5)" stores -1 and "(8)" stores 8.
                        If itemCount = _caller._appSettings.DefaultSyncItemCount OrElse itemCount = 0 Then
                            _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1
                        Else
                            _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = itemCount
                        End If

                    End If
                End If
            Next
        Next
        For Each tn As TreeNode In tvContentSelected.Nodes
            For i As Integer = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = CType(tn.Tag, Integer) Then
                    If _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) <> HFInterfaces.ILocalFeed.SyncProfileTypes.Custom Then
                        _caller._allFeeds(i).SyncProfileType(_selectedDevice.Device.DeviceID) = HFInterfaces.ILocalFeed.SyncProfileTypes.Custom
                    End If
                    For Each tnChild As TreeNode In tn.Nodes
                        ' Strips the node prefix so the ItemID can be compared, e.g. "lfi;42"
                        ' becomes "42".
                        Dim strTag As String = tnChild.Tag.ToString.Replace("lfi;", "")
                        For lfic As Integer = 0 To _caller._allFeeds(i).Items.Length - 1
                            If _caller._allFeeds(i).Items(lfic).ItemID = CInt(strTag) Then
                                ' Every child's check state is written, not only the ones that
                                ' changed.
                                _caller._allFeeds(i).Items(lfic).DoSync(_selectedDevice.Device.DeviceID) = tnChild.Checked
                            End If
                        Next
                    Next
                End If
            Next
        Next
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs only when the SyncIfNewMaterial setting is on. A call from another thread wraps this
    ''' same method in a delegate and calls Invoke, which blocks that thread until the UI-thread
    ''' pass, now with InvokeRequired false, has run the loop.
    ''' </summary>
    Public Sub SyncNewMaterialToWaitingDevices(ByVal sender As Object)
        If Not Me.InvokeRequired Then
            If _caller._appSettings.SyncIfNewMaterial Then

                For Each tsmi As ToolStripMenuItem In ddbDevices.DropDownItems
                    Dim tsmiTag As TSMITag = CType(tsmi.Tag, TSMITag)
                    ' A device whose plugin is loaded counts as waiting when it is single-instance or
                    ' has a drive letter, is set to auto-sync, and is not already being synced.
                    If (Not tsmiTag.Device Is Nothing) AndAlso (tsmiTag.Device.IsSingleInstanceDevice Or (tsmiTag.DriveLetter <> Nothing)) Then
                        If tsmiTag.Device.AutoSync Then
                            ' Contains uses the row-based Equals, so a device queued through any
                            ' tag object is not queued twice.
                            If Not _devicesBeingSynched.Contains(tsmiTag) Then
                                ManageDeviceSynchronization(tsmiTag, False)
                            End If
                        End If
                    End If
                Next
            End If
        Else
            'We were accessed by a thread other than that which instantiated this panel. We have to do some
            'delegate circus acts in order to get it to work
            Dim SyncNewMatDeleg As New SynchronizationPanel.SyncNewMaterialToWaitingDevicesDelegate(AddressOf SyncNewMaterialToWaitingDevices)
            Me.Invoke(SyncNewMatDeleg, New Object() {sender})
        End If


    End Sub

    ''' <summary>
    ''' Starts a sync for a tag whose Device is not Nothing, since its Name is read at once. The tag
    ''' joins _devicesBeingSynched before the thread starts, so the busy checks see it right away.
    ''' The cancel menu item carries this same tag object, which DeviceSyncComplete later finds by
    ''' reference. BeginInvoke gets no callback and EndInvoke is never called, so the result reaches
    ''' the UI only through the Invoke inside SynchronizeDevice.
    ''' </summary>
    Private Sub ManageDeviceSynchronization(ByVal DeviceToSync As TSMITag, ByVal IsManual As Boolean)
        _devicesBeingSynched.Add(DeviceToSync)
        Dim tmsi As New ToolStripMenuItem(DeviceToSync.Device.Name)
        tmsi.Tag = DeviceToSync
        tmsi.Image = ilIcon.Images(0)
        _caller.tsbCancelDeviceSync.DropDownItems.Add(tmsi)
        _caller.tsbCancelDeviceSync.Visible = True
        _caller.lblSynchingGIF.Visible = True
        _caller.lblSyncingDeviceList.Visible = True

        ' The calling thread is passed through as the sender argument.
        Dim tmpThread As Threading.Thread = System.Threading.Thread.CurrentThread

        Dim dSync As New SynchronizeDeviceDelegate(AddressOf SynchronizeDevice)
        ' The feeds go in as an array built from the caller's list at this moment.
        dSync.BeginInvoke(tmpThread, DeviceToSync, IsManual, _caller._allFeeds.ToArray(), Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Runs off the UI thread. Synchronize blocks until the plugin finishes. Invoke then hands
    ''' completion back to the UI thread, since DeviceSyncComplete changes controls; a plugin that
    ''' throws ends its sync there too.
    ''' </summary>
    Private Sub SynchronizeDevice(ByVal sender As Object, ByRef DeviceToSync As TSMITag, ByVal IsManual As Boolean, ByRef ftc() As HFInterfaces.ILocalFeed)
        Dim cda As New ConnectedDeviceArgs(DeviceToSync.DriveLetter, IsManual)
        Try
            ' Besides the drive letter and the manual flag, the plugin gets the app default item
            ' count.
            DeviceToSync.Device.Synchronize(cda, _caller._appSettings.DefaultSyncItemCount)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        'Call the refresh after synch function
        Dim dLoadFeeds As SynchronizationPanel.DeviceSyncCompleteDelegate = AddressOf Me.DeviceSyncComplete
        ' Invoke blocks this worker until DeviceSyncComplete has finished on the UI thread.
        Me.Invoke(dLoadFeeds, New Object() {DeviceToSync})
    End Sub

    ''' <summary>
    ''' List.Remove uses the row-based Equals, so it drops one entry for this device whichever tag
    ''' object was queued. The cancel menu item is matched with Is, which works because the same tag
    ''' object passed through the delegate. The progress indicators stay visible while any sync
    ''' remains, and the feed panel is reloaded after every sync.
    ''' </summary>
    Private Sub DeviceSyncComplete(ByVal DeviceToSync As TSMITag)
        _devicesBeingSynched.Remove(DeviceToSync)
        'find the item in the tool dropdown and remove it
        Dim itemToRemove As ToolStripMenuItem = Nothing
        For Each tsmi As ToolStripMenuItem In _caller.tsbCancelDeviceSync.DropDownItems
            If tsmi.Tag Is DeviceToSync Then
                itemToRemove = tsmi
            End If
        Next
        If Not itemToRemove Is Nothing Then _caller.tsbCancelDeviceSync.DropDownItems.Remove(itemToRemove)
        _caller.tsbCancelDeviceSync.Visible = Not (_devicesBeingSynched.Count = 0)
        _caller.lblSynchingGIF.Visible = Not (_devicesBeingSynched.Count = 0)
        _caller.lblSyncingDeviceList.Visible = Not (_devicesBeingSynched.Count = 0)
        _caller._persistentFeedPanel.LoadFeeds(System.Threading.Thread.CurrentThread, False)
    End Sub

    ''' <summary>
    ''' Finds the device a newly mounted drive belongs to by its device tag. CastDevice runs again
    ''' for each item, so the tag compared is the one just filled from that item's row. A device
    ''' without auto-sync does not end the loop, so later entries can still match the same reported
    ''' tag.
    ''' </summary>
    Public Sub MountDevice(ByVal TagFromDevice As String, ByVal DriveLetter As Char)
        For Each tsmi As ToolStripMenuItem In ddbDevices.DropDownItems
            Dim tmpDevice As HFInterfaces.IDevice = CastDevice(CType(tsmi.Tag, TSMITag).DataRow)
            If Not tmpDevice Is Nothing Then
                ' The reported tag is cut to the stored tag's length before comparing, so a stored
                ' tag that is a prefix of the reported one counts as a match.
                Dim tagToCompare As String = TagFromDevice
                ' Example: a stored tag "ABC" and a reported "ABCDEF" compare as "ABC" and "ABC",
                ' so they match; a reported tag shorter than the stored one is compared whole.
                If tagToCompare.Length > tmpDevice.DeviceTag.Length Then
                    tagToCompare = TagFromDevice.Substring(0, tmpDevice.DeviceTag.Length)
                End If
                If tmpDevice.DeviceTag = tagToCompare Then
                    Dim deviceBeingMouned As TSMITag = CType(tsmi.Tag, TSMITag)
                    ' The letter goes on the menu item's tag, the one the auto-sync below queues.
                    deviceBeingMouned.DriveLetter = DriveLetter
                    tsmi.Image = ilIcon.Images(0)
                    System.Console.WriteLine(tmpDevice.Name & " mounted")
                    If (Not _selectedDevice Is Nothing) AndAlso (deviceBeingMouned.Device Is _selectedDevice.Device) Then
                        ' Reselecting copies the new letter into _selectedDevice and redraws the
                        ' panels; the save prompt can appear if a profile edit was open.
                        SelectDevice(tsmi)
                        btnManualSync.Enabled = True
                    End If
                    'If the device is set to autosync then start the process.
                    If tmpDevice.AutoSync Then
                        ManageDeviceSynchronization(CType(tsmi.Tag, TSMITag), False)
                        ' The loop ends at the first matching auto-sync device.
                        Exit For
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clears the first menu tag whose letter matches and returns its icon to unmounted. Only the
    ''' menu tag is cleared; _selectedDevice keeps the copy it made when selected.
    ''' </summary>
    Public Sub UnmountDevice(ByVal DriveLetter As Char)
        For Each tsmi As ToolStripMenuItem In ddbDevices.DropDownItems
            Dim tmpDevice As TSMITag = CType(tsmi.Tag, TSMITag)
            If tmpDevice.DriveLetter = DriveLetter Then
                If (Not _selectedDevice Is Nothing) AndAlso (tmpDevice.Device Is _selectedDevice.Device) Then
                    btnManualSync.Enabled = False
                End If
                tsmi.Image = ilIcon.Images(1)
                tmpDevice.DriveLetter = ""

                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reached through HFInterfaces.IParent, the interface this panel passes to plugins in
    ''' Initialize. The menu is rebuilt so the new devices row appears, each tag is logged as to
    ''' whether a plugin was found for it, and the main form is asked to poll for devices.
    ''' </summary>
    Private Sub FinishDeviceAssociation(ByVal DeviceID As Integer) Implements HFInterfaces.IParent.FinishDeviceAssociation
        RefreshDevicesDropDown()

        For Each tsmi As ToolStripMenuItem In ddbDevices.DropDownItems
            Dim tmpDevice As TSMITag = CType(tsmi.Tag, TSMITag)
            System.Console.WriteLine(tmpDevice.Device Is Nothing)
        Next

        _caller.PollForDevices()
    End Sub

    ''' <summary>
    ''' Changes the shown device. When an edit is open, the save prompt comes before _selectedDevice
    ''' is replaced, so a Yes saves the panels against the device they were drawn for. The edit flag
    ''' is cleared here directly. An item whose tag is an Integer clears the selection and disables
    ''' both buttons.
    ''' </summary>
    Private Sub SelectDevice(ByVal tsmi As ToolStripItem)
        Dim x As DialogResult
        If _editingSyncProfile Then
            _editingSyncProfile = False
            x = MessageBox.Show( _
            "Would you like to save any changes?", _
            "Save...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If x = Windows.Forms.DialogResult.Yes Then
                SaveDeviceSettings()
            End If
        End If
        ddbDevices.Text = tsmi.Text
        If Not tsmi.Tag.GetType.Equals(GetType(Integer)) Then
            Dim dev As TSMITag = CType(tsmi.Tag, TSMITag)
            ' A fresh tag with a fresh CastDevice result, so Device is the shared plugin instance
            ' refilled from this row. The drive letter is copied at this moment only.
            _selectedDevice = New TSMITag(CastDevice(dev.DataRow), dev.DataRow, dev.DriveLetter)
            ShowDeviceSettings()
            ' Manual sync is possible only while the copied letter is not Nothing.
            btnManualSync.Enabled = Not dev.DriveLetter = Nothing
            ' Options stay off for a row with no matching plugin.
            btnOptions.Enabled = Not _selectedDevice.Device Is Nothing
        Else
            _selectedDevice = Nothing
            btnManualSync.Enabled = False
            btnOptions.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Removes a device and its sync history. The Select filter quotes the ID, e.g. DeviceID 7
    ''' gives "deviceid = '7'". The sync rows of both tables are marked for removal before the
    ''' device row, and then the main form's three Update calls run. The panel is set to its empty
    ''' state before the menu is rebuilt.
    ''' </summary>
    Private Sub DissassociateDevice(ByVal DeviceID As Integer) Implements HFInterfaces.IParent.DissassociateDevice
        'Rows are collected first and deleted afterwards so that the DataSet
        'is not modified while it is being iterated.

        'Remove row from feedSynchronizations
        Dim fsrSync() As HappyFishDataSource.dsHappyFish.feedSynchronizationsRow = _
            CType(_caller._dsHF.feedSynchronizations.Select("deviceid = '" & DeviceID & "'"), _
            HappyFishDataSource.dsHappyFish.feedSynchronizationsRow())

        For Each feedSyncRow As HappyFishDataSource.dsHappyFish.feedSynchronizationsRow In fsrSync
            feedSyncRow.Delete()
        Next

        'Remove rows from itemSynchronizations
        Dim iRows() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow = _
            CType(_caller._dsHF.itemSynchronizations.Select("deviceid = '" & DeviceID & "'"), HappyFishDataSource.dsHappyFish.itemSynchronizationsRow())
        For Each syncro As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow In iRows
            syncro.Delete()
        Next

        'Remove row from devices
        Dim dev() As HappyFishDataSource.dsHappyFish.devicesRow = _
            CType(_caller._dsHF.devices.Select("deviceid = '" & DeviceID & "'"), HappyFishDataSource.dsHappyFish.devicesRow())

        For Each deviceRow As HappyFishDataSource.dsHappyFish.devicesRow In dev
            deviceRow.Delete()
        Next

        ' Devices are updated first, then item syncs, then feed syncs.
        _caller.UpdateAndFillDevices()
        _caller.UpdateAndFillItemSyncs()
        _caller.UpdateAndFillFeedSyncs()

        'Code the interface for an empty state
        btnOptions.Enabled = False
        btnManualSync.Enabled = False
        ' Clearing the selection first makes RefreshDevicesDropDown pick the first remaining
        ' device, or show "(No Device Profiles)" when none remain.
        _selectedDevice = Nothing
        RefreshDevicesDropDown()
        _caller.PollForDevices()

    End Sub

    Private Sub DeviceSynchronizationComplete(ByVal DeviceID As Integer) Implements HFInterfaces.IParent.DeviceSynchronizationComplete

    End Sub

    'Method that gets a message from a configuration form.
    Private Sub DisplayAlertMessage(ByVal Message As String, ByVal Caption As String, ByVal Button As System.Windows.Forms.MessageBoxButtons, ByVal Icon As System.Windows.Forms.MessageBoxIcon) Implements HFInterfaces.IParent.DisplayAlertMessage
        MessageBox.Show(Message, Caption, Button, Icon)
    End Sub

    ''' <summary>
    ''' Only the Connected state is handled; any other state is just logged. The device is found by
    ''' DeviceID through CastDevice and marked mounted with "0", the same mark single-instance
    ''' devices get. The loop ends only at an auto-sync device, so other items with the same
    ''' DeviceID are also marked.
    ''' </summary>
    Private Sub DeviceConnectionStatusChanged(ByVal DeviceID As Integer, ByVal State As HFInterfaces.IParent.DeviceConnctionStates) Implements HFInterfaces.IParent.DeviceConnectionStatusChanged
        'This one gets a little tricky. First we have to asertain that the mount state of
        'the spawned device instance is correct. This is becasuse we may no know about the driveletter.
        'otherwise we can only worrh ourselves with issues of sync status and profile changes
        Console.WriteLine("bootstrap mount")
        If State = HFInterfaces.IParent.DeviceConnctionStates.Connected Then
            For Each tsmi As ToolStripMenuItem In ddbDevices.DropDownItems
                System.Console.WriteLine(tsmi.Text)
                Dim devInst As HFInterfaces.IDevice = CastDevice(CType(tsmi.Tag, TSMITag).DataRow)
                If (Not devInst Is Nothing) AndAlso (devInst.DeviceID = DeviceID) Then
                    CType(tsmi.Tag, TSMITag).DriveLetter = "0"
                    tsmi.Image = ilIcon.Images(0)
                    System.Console.WriteLine(devInst.Name & " mounted")
                    'If the device is set to autosync then start the process.
                    If devInst.AutoSync Then
                        ManageDeviceSynchronization(CType(tsmi.Tag, TSMITag), False)
                        Exit For
                    End If
                End If
            Next
        End If
        System.Console.WriteLine("Device: " & CStr(DeviceID) & "  State: " & CStr(CType(State, Integer)))
    End Sub

    Public Sub ShowMirroredDeleteResults(ByRef lfi As HFInterfaces.ILocalFeedItem) Implements HFInterfaces.IParent.ShowMirroredDeleteResults
        ' Passes the item's ID and the calling thread to the feed items panel.
        _caller._persistentFeedItemsPanel.RefreshItemAfterMirroredDelete(System.Threading.Thread.CurrentThread, lfi.ItemID)
    End Sub

    ''' <summary>
    ''' Applies a count to the feed behind _selectedLVI for the selected device. UseDefault stores
    ''' -1 and shows the default; otherwise the text box value is stored and shown if it is above
    ''' zero. Example: "News (5)" set to 8 becomes "News (8)". Any exception, including text that is
    ''' not a number or no selected item, ends in the error message. The count goes straight into
    ''' the feed and does not turn on edit mode.
    ''' </summary>
    Private Sub ChangeCustomSyncItemCount(ByVal UseDefault As Boolean)
        Try
            'We only do something if the value have changed. Also, profile edit mode is enabled if a value has actually changed.
            For i As Integer = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = CType(_selectedLVI.Tag, Integer) Then
                    If UseDefault Then
                        _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1
                        ' Substring(0, LastIndexOf("(")) keeps the trailing space, so only the
                        ' number inside the brackets changes.
                        _selectedLVI.Text = _
                            _selectedLVI.Text.Substring(0, _selectedLVI.Text.LastIndexOf("(")) & "(" & CStr(_caller._appSettings.DefaultSyncItemCount) & ")"
                    Else
                        Dim intNewCount As Integer = CType(Me.txtSyncItemCount.Text.Trim, Integer)
                        ' Zero is refused with a message; the key filter keeps a minus sign out of
                        ' the box.
                        If intNewCount > 0 Then
                            _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = intNewCount
                            _selectedLVI.Text = _
                                _selectedLVI.Text.Substring(0, _selectedLVI.Text.LastIndexOf("(")) & "(" & Me.txtSyncItemCount.Text.Trim & ")"
                        Else
                            MessageBox.Show("You cannot set the sync item count to zero. Drag this feed to the ""Unassigned Feeds""" & vbCrLf & _
                                            "column to prevent any items from this feed from being moved to this device.", "Sync Item Count Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("An error occurred while saving the setting.  Please verify you have entered a number greater than one.", "Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Stores the new app default, then relabels only those Recent Items whose feeds store -1 for
    ''' this device. Example: moving the default from 5 to 10 turns "News (5)" into "News (10)" when
    ''' News stores -1, and leaves "Tech (8)" alone. Text that is not a number throws at the first
    ''' assignment, so the old default stays.
    ''' </summary>
    Private Sub ChangeDefaultSyncItemCount()
        Try
            _caller._appSettings.DefaultSyncItemCount = CType(Me.txtDefaultSyncItemCount.Text.Trim, Integer)
            For Each lvi As ListViewItem In lvContentRecentItems.Items
                For i As Integer = 0 To _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = CType(lvi.Tag, Integer) Then
                        'First we figure out if the feed is using the default. Only if it is should it change.
                        If _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1 Then
                            lvi.Text = _
                                lvi.Text.Substring(0, lvi.Text.LastIndexOf("(")) & "(" & CStr(_caller._appSettings.DefaultSyncItemCount) & ")"
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            MessageBox.Show("An error occurred while saving the setting.  Please verify you have entered a number greater than one.", "Error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Frm Ctrl Evts"
    ''' <summary>
    ''' With nothing syncing, the plugin's settings dialog is shown, then the menu is rebuilt and
    ''' devices polled, so changes made in the dialog show up. While other devices sync, only the
    ''' dialog is shown, with no rebuild. While this device syncs, matched by its row through
    ''' LastIndexOf, the request is refused. _selectedDevice must not be Nothing here.
    ''' </summary>
    Private Sub btnDeviceSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceSettings.Click
        If _devicesBeingSynched.Count = 0 Then
            Me._selectedDevice.Device.ShowSettingsDialog()
            RefreshDevicesDropDown()
            _caller.PollForDevices()
        ElseIf _devicesBeingSynched.LastIndexOf(_selectedDevice) = -1 Then
            Me._selectedDevice.Device.ShowSettingsDialog()
        Else
            System.Windows.Forms.MessageBox.Show("Please wait until the synchronization of this device is complete.", "Device Being Synchronized", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' A change with Action Unknown was made by code, such as ShowDeviceSettings or the loops
    ''' below, so it neither opens edit mode nor cascades. Checking a feed node sets all its
    ''' children to match; unchecking an item unchecks its parent feed node. Those code changes
    ''' raise AfterCheck again with Action Unknown, so the cascade stops after one level.
    ''' </summary>
    Private Sub tvContentSelected_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvContentSelected.AfterCheck

        ' Changes are ignored while the selected device is syncing, using the devices-row match
        ' described at _devicesBeingSynched.
        If (_devicesBeingSynched.Count = 0) OrElse (_devicesBeingSynched.LastIndexOf(_selectedDevice) = -1) Then
            If (Not _editingSyncProfile) And (e.Action <> TreeViewAction.Unknown) Then
                SwitchToSyncProfileEditMode(True)
            End If
            If e.Action <> TreeViewAction.Unknown Then
                If e.Node.Nodes.Count > 0 Then
                    For Each tn As TreeNode In e.Node.Nodes
                        tn.Checked = e.Node.Checked
                    Next
                Else
                    If Not e.Node.Checked Then
                        If Not e.Node.Parent Is Nothing Then
                            e.Node.Parent.Checked = False
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click shows the context menu only when the tree has nodes. "Move selected" is
    ''' enabled when any top-level feed node is checked, and _selectedNode becomes the node under
    ''' the pointer, or Nothing.
    ''' </summary>
    Private Sub tvContentSelected_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvContentSelected.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            _selectedNode = Nothing
            If tvContentSelected.Nodes.Count > 0 Then
                tvContentSelected.ContextMenuStrip = Me.cmTVLibrary

                'Get count of selected items
                Dim anyCheckedItems As Boolean = False
                For Each tn As TreeNode In tvContentSelected.Nodes
                    If tn.Checked Then anyCheckedItems = True
                Next
                Me.cmTVMoveSelectedFeeds.Enabled = anyCheckedItems
                Dim nodeAtPoint As TreeNode = tvContentSelected.GetNodeAt(e.X, e.Y)
                If nodeAtPoint IsNot Nothing Then
                    _selectedNode = nodeAtPoint

                End If
            Else
                tvContentSelected.ContextMenuStrip = Nothing

            End If
        End If
    End Sub

    ''' <summary>
    ''' Item nodes are ignored, so _selectedNode only ever holds feed nodes. The String cast turns
    ''' an Integer FeedID tag into digits, which never start with "lfi".
    ''' </summary>
    Private Sub tvContentSelected_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvContentSelected.AfterSelect
        If Not _draggingNode Then
            If Not CType(tvContentSelected.SelectedNode.Tag, String).StartsWith("lfi") Then
                _selectedNode = tvContentSelected.SelectedNode
            End If
        End If
    End Sub

    ''' <summary>
    ''' Item nodes start a drag that allows no effect, so they cannot be dropped anywhere; feed
    ''' nodes allow Move. The node is passed as the data object, which the lists read under the
    ''' "System.Windows.Forms.TreeNode" format.
    ''' </summary>
    Private Sub tvContentSelected_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvContentSelected.ItemDrag
        'Set the drag node and initiate the DragDrop
        If Not _selectedDevice Is Nothing Then
            _draggingNode = True
            Dim draggingTn As TreeNode = e.Item
            If CType(draggingTn.Tag, String).StartsWith("lfi") Then

                Me.DoDragDrop(e.Item, DragDropEffects.None)
            Else
                Me.DoDragDrop(e.Item, DragDropEffects.Move)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only arrays of list items get the Move effect here, so nodes dragged within the tree are not
    ''' accepted.
    ''' </summary>
    Private Sub tvContentSelected_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvContentSelected.DragOver
        ' Check whether the data be moved is a list of ListViewItems
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()", True) Then
            e.Effect = DragDropEffects.Move
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Turns each dropped list item into a feed node with the feed's available items as children,
    ''' then removes the item from its list. New children start unchecked, so a feed just moved here
    ''' syncs no items until some are checked. Any exception is swallowed, and the panels are
    ''' resized either way.
    ''' </summary>
    Private Sub tvContentSelected_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvContentSelected.DragDrop
        _draggingNode = False
        Try
            'Move the dragged LVIs to the treeview and stick them in the proper nodes
            If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()", True) Then
                ' Data contains a list of ListViewItem,
                ' assign them to an array.
                Dim lvis() As ListViewItem =
                    CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())
                ' All dropped items are taken to come from the list of the first one.
                Dim lvSrc As ListView = lvis(0).ListView
                For Each lvi As ListViewItem In lvis
                    Dim tn As New TreeNode
                    'if the source is the "recent" listview remove the item count for now.
                    If lvSrc Is Me.lvContentRecentItems Then
                        ' Drops the " (n)" suffix and the space before it: "News (5)" has "(" at
                        ' index 5, so Substring(0, 4) gives "News".
                        tn.Text = lvi.Text.Substring(0, lvi.Text.LastIndexOf("(") - 1)
                    Else
                        tn.Text = lvi.Text
                    End If

                    ' Feed nodes keep the Integer FeedID, which SaveDeviceSettings casts back.
                    tn.Tag = CType(lvi.Tag, Integer)

                    'add child items
                    For i As Integer = 0 To _caller._allFeeds.Count - 1
                        If _caller._allFeeds(i).FeedID = CType(tn.Tag, Integer) Then
                            For lfic As Integer = 0 To _caller._allFeeds(i).Items.Length - 1
                                If (Not _caller._allFeeds(i).Items(lfic).Deleted) AndAlso _
                                   (_caller._allFeeds(i).Items(lfic).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Downloaded) Then
                                    Dim tnChild As New TreeNode(_caller._allFeeds(i).Items(lfic).Title)
                                    tnChild.Tag = "lfi;" & _caller._allFeeds(i).Items(lfic).ItemID

                                    tn.Nodes.Add(tnChild)
                                End If
                            Next
                        End If
                    Next
                    lvi.Remove()
                    tvContentSelected.Nodes.Add(tn)
                Next
                AlternateListViewItemBackground(lvSrc)
                SwitchToSyncProfileEditMode(True)

            End If
        Catch ex As Exception

        End Try

        DistributeWidthBetweenPanels()
    End Sub
    ''' <summary>
    ''' Used by the tree's context-menu moves. Each feed node becomes a list item in TargetListView,
    ''' and a Recent target gets the feed's count suffix. The nodes arrive in a separate list, so
    ''' removing them from the tree does not disturb this loop. Item nodes go with their feed node,
    ''' so their check states leave the panels.
    ''' </summary>
    Private Sub ManuallyMoveNodesFromTreeView(ByVal tns As List(Of TreeNode), ByVal TargetListView As ListView)

        For Each tn As TreeNode In tns
            'Recreate the item for the listview
            Dim lvi As ListViewItem = New ListViewItem(tn.Text)

            If TargetListView Is lvContentRecentItems Then
                'Replace the proper item count
                For i As Integer = 0 To _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = CType(tn.Tag, Integer) Then

                        ' A stored -1 shows the app default; any other value is shown as stored.
                        If _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1 Then
                            lvi.Text &= " (" & CStr(_caller._appSettings.DefaultSyncItemCount) & ")"
                        Else
                            lvi.Text &= " (" & CStr(_caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID)) & ")"
                        End If
                    End If
                Next
            Else
                'Nothing to do that I know of yet.
            End If
            lvi.Tag = CType(tn.Tag, Integer)
            tn.Remove()
            TargetListView.Items.Add(lvi)
        Next
        AlternateListViewItemBackground(TargetListView)
        ' Edit mode is always turned on, since a feed has changed panels.
        SwitchToSyncProfileEditMode(True)
        DistributeWidthBetweenPanels()
    End Sub

    ''' <summary>
    ''' Handles drops on all three lists. An array of list items moves between lists, losing its
    ''' count suffix when it leaves Recent and gaining one when it enters Recent; a drop on the list
    ''' it came from does nothing. A feed node from the tree becomes a list item and leaves the
    ''' tree. Errors are written to the console, and the panels are resized after any drop that
    ''' reaches the end.
    ''' </summary>
    Private Sub ListViewDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles lvContentAll.DragDrop, lvContentRecentItems.DragDrop, lvContentUnassigned.DragDrop

        _draggingNode = False
        Try
            Dim TargetListView As ListView = CType(sender, ListView)
            ' Determine whether the data that is being dragged is of the right type.
            If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
                'Prepare the list that we are moving
                Dim lvis() As ListViewItem =
                    CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"),
                    ListViewItem())

                ' The source list is taken from the first dragged item.
                Dim ListViewMoveFrom As ListView = lvis(0).ListView
                'If we are dragging into what we were dragging from leave
                If lvis(0).ListView Is TargetListView Then Exit Sub
                ' Removing SelectedItems(0) once per dragged item empties the source's selection,
                ' which is the set the drag collected, while li itself is added to the target
                ' below.
                For Each li As ListViewItem In lvis
                    'Remove moved LVI from its original list
                    ListViewMoveFrom.Items.Remove(ListViewMoveFrom.SelectedItems(0))
                    'Remove the, now unneeded, item count from which ever list (not targetList)
                    If ListViewMoveFrom Is Me.lvContentRecentItems Then li.Text = li.Text.Substring(0, li.Text.LastIndexOf("(") - 1)
                    'If the target is lvContentRecentItems then update values
                    If TargetListView Is Me.lvContentRecentItems Then
                        'Replace the proper item count
                        For i As Integer = 0 To _caller._allFeeds.Count - 1
                            ' The feed's stored count decides the suffix: -1 shows the default and
                            ' any other value is shown as stored.
                            If _caller._allFeeds(i).FeedID = CType(li.Tag, Integer) Then
                                If _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1 Then
                                    li.Text &= " (" & CStr(_caller._appSettings.DefaultSyncItemCount) & ")"
                                Else
                                    System.Console.WriteLine(_caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID))
                                    li.Text &= " (" & CStr(_caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID)) & ")"
                                End If
                            End If
                        Next
                    End If
                    'Insert the LVI in the target listview.
                    TargetListView.Items.Add(li)
                Next
                'Can very efficiently just re-alternate all three listviews
                AlternateListViewItemBackground(lvContentUnassigned)
                ' The Unassigned list above is restriped on every move; the target and the source
                ' are restriped too.
                AlternateListViewItemBackground(TargetListView)
                AlternateListViewItemBackground(ListViewMoveFrom)
                'Can always turn on profile edit mode because we know that an actual change has taken place
                'in the profile
                SwitchToSyncProfileEditMode(True)

                'Check for an incoming node 
            ElseIf e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then

                ' Only feed nodes get here, since item nodes are dragged with no effect allowed;
                ' the Integer FeedID tag becomes the item's tag.
                Dim tnDropped As TreeNode = e.Data.GetData("System.Windows.Forms.TreeNode")
                Dim lvi As ListViewItem = New ListViewItem(tnDropped.Text)
                'Replace the proper item count
                If TargetListView Is Me.lvContentRecentItems Then
                    For i As Integer = 0 To _caller._allFeeds.Count - 1
                        If _caller._allFeeds(i).FeedID = CType(tnDropped.Tag, Integer) Then
                            If _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1 Then
                                lvi.Text &= " (" & CStr(_caller._appSettings.DefaultSyncItemCount) & ")"
                            Else
                                lvi.Text &= " (" & CStr(_caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID)) & ")"
                            End If
                        End If
                    Next
                End If
                lvi.Tag = CType(tnDropped.Tag, Integer)
                tnDropped.Remove()
                TargetListView.Items.Add(lvi)
                AlternateListViewItemBackground(TargetListView)
                SwitchToSyncProfileEditMode(True)

            Else
                Exit Sub
            End If

        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        DistributeWidthBetweenPanels()

    End Sub
    ''' <summary>
    ''' Feed-tree nodes from the persistent feed panel, matched by control name, are refused; nodes
    ''' from this panel's tree and arrays of list items may be moved.
    ''' </summary>
    Private Sub ListViewDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles lvContentAll.DragOver, lvContentRecentItems.DragOver, lvContentUnassigned.DragOver

        'If the thing being dragged is a node from the persistent tvFeeds then it may not be dropped in a filled device.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            If CType(e.Data.GetData("System.Windows.Forms.TreeNode", True), TreeNode).TreeView.Name = _caller._persistentFeedPanel.tvFeeds.Name Then
                e.Effect = DragDropEffects.None
            Else
                e.Effect = DragDropEffects.Move
            End If
            'If the thing being dragged is an lvi from another listview then let it go
        ElseIf e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()", True) Then
            e.Effect = DragDropEffects.Move
        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Runs only while a device is selected. The selected items are copied into an array and
    ''' offered under the format name the drop handlers test for. sender is used late-bound, as
    ''' Object.
    ''' </summary>
    Private Sub ListViewItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) _
    Handles lvContentAll.ItemDrag, lvContentRecentItems.ItemDrag, lvContentUnassigned.ItemDrag
        If Not _selectedDevice Is Nothing Then
            _draggingLVI = True
            ' Collect the selected items and start the drag operation.
            Dim items(CInt(sender.SelectedItems.Count - 1)) As ListViewItem
            Dim i As Integer = 0
            For Each li As ListViewItem In sender.SelectedItems
                items(i) = li
                i += 1
            Next

            sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", items), DragDropEffects.Move)
        End If
    End Sub

    Private Sub ListViewItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) _
    Handles lvContentAll.ItemSelectionChanged, lvContentRecentItems.ItemSelectionChanged, lvContentUnassigned.ItemSelectionChanged
        ' The first selected item becomes the target of the count menu, except during a list-item
        ' drag.
        If Not _draggingLVI AndAlso CType(sender, ListView).SelectedItems.Count > 0 Then _selectedLVI = CType(sender, ListView).SelectedItems(0)

    End Sub

    ''' <summary>
    ''' On a right-click the item under the pointer becomes the target of the context menu, or
    ''' Nothing when the click is on empty space.
    ''' </summary>
    Private Sub ListViewMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles lvContentAll.MouseDown, lvContentUnassigned.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            _selectedLVI = Nothing
            Dim itemAtPoint As ListViewItem = CType(sender, ListView).GetItemAt(e.X, e.Y)
            If Not itemAtPoint Is Nothing Then
                _selectedLVI = itemAtPoint
            End If
        End If
    End Sub

    ''' <summary>
    ''' On a right-click over an item, shows the count options and loads them from the feed's stored
    ''' count for the selected device: -1 checks "Use Default" and fills the box with the default,
    ''' any other value checks the custom option. Example: a default of 5 labels the option "Use
    ''' Default (5)". Right-clicking empty space hides the count options.
    ''' </summary>
    Private Sub lvContentRecentItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles lvContentRecentItems.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            _selectedLVI = Nothing
            Dim itemAtPoint As ListViewItem = CType(sender, ListView).GetItemAt(e.X, e.Y)
            If Not itemAtPoint Is Nothing Then
                _selectedLVI = itemAtPoint
                'Here since we do actally have a selected item we set up the checks for the custom sync item count.
                'We only show the controls here.
                Me.cmUseCustSyncItemCount.Visible = True
                Me.cmUseDefaultSyncItemCount.Visible = True
                Me.cmCustItemSep.Visible = True
                For i As Integer = 0 To _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = CType(_selectedLVI.Tag, Integer) Then
                        If _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1 Then
                            Me.txtSyncItemCount.Text = CStr(_caller._appSettings.DefaultSyncItemCount)
                            Me.cmUseDefaultSyncItemCount.Checked = True
                            Me.cmUseCustSyncItemCount.Checked = False
                        Else
                            Me.txtSyncItemCount.Text = CStr(_caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID))
                            Me.cmUseDefaultSyncItemCount.Checked = False
                            Me.cmUseCustSyncItemCount.Checked = True
                        End If
                    End If
                Next

                'Add the default value to the menu
                Me.txtDefaultSyncItemCount.Text = CStr(_caller._appSettings.DefaultSyncItemCount)
                Me.cmUseDefaultSyncItemCount.Text = "Use Default (" & _caller._appSettings.DefaultSyncItemCount.ToString & ")"

            Else
                Me.cmUseCustSyncItemCount.Visible = False
                Me.cmUseDefaultSyncItemCount.Visible = False
                Me.cmCustItemSep.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting from the menu goes through SelectDevice, with its save prompt.
    ''' </summary>
    Private Sub ddbDevices_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ddbDevices.DropDownItemClicked
        SelectDevice(e.ClickedItem)
    End Sub

    ''' <summary>
    ''' Starts associating a new device with the clicked plugin, which is initialized with this
    ''' panel as its parent first. An error containing "device is not ready", in any case, asks for
    ''' the device or media. Any other error lists the plugin's RequiredComponenets and disables the
    ''' menu item, which stays disabled, since GetPlugins builds this menu only in Load.
    ''' </summary>
    Private Sub ddbAddDevice_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ddbAddDevice.DropDownItemClicked

        Try
            'This invokes the AssociateDevice of the plugin
            Dim device As HFInterfaces.IDevice = CType(e.ClickedItem.Tag, HFInterfaces.IDevice)

            'Let the plugin do its thing
            'Pass in the obligatory things.
            device.Initialize(Me, _
                            _caller._allFeeds, _
                            _caller._dsHF, _
                            _caller._dsConfig.taDevices, _
                            _caller._appSettings.InstallationID)
            device.AssociateDevice()
        Catch ex As Exception
            If ex.Message.ToLower.Contains("device is not ready") Then
                MessageBox.Show("Please check that the device is attached and functioning properly." & vbCrLf & _
                                "If this is a card reader please make sure that the media is present.", _
                                "Device Not Ready...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                ' Starts as Nothing; the string concatenation below treats Nothing as an empty
                ' string.
                Dim strRequirements As String = Nothing

                For Each str As String In CType(e.ClickedItem.Tag, HFInterfaces.IDevice).RequiredComponenets
                    strRequirements &= "   " & str & vbCrLf
                Next
                MessageBox.Show("An error occured while trying to associate a new " & e.ClickedItem.Text & _
                                ". Please make sure the" & vbCrLf & "device is available and that you can otherwise interact with it." & vbCrLf & vbCrLf & _
                                "Also, please make sure that the following required components or applications are installed:" & vbCrLf & vbCrLf & _
                                strRequirements, "New Device Association Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.ClickedItem.Enabled = False
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The save prompt comes before ManageDeviceSynchronization, so a Yes writes the lists to the
    ''' feeds before the sync starts. Both branches do the same thing. The only case refused is the
    ''' selected device already syncing, matched by its devices row.
    ''' </summary>
    Private Sub btnManualSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManualSync.Click
        If _devicesBeingSynched.Count = 0 Then
            If _editingSyncProfile Then
                Dim x As System.Windows.Forms.DialogResult = MessageBox.Show( _
                "Would you like to save any changes?", _
                "Save...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                System.Console.WriteLine(CInt(x))

                ' The save and cancel buttons are hidden whatever the answer, before anything is
                ' saved.
                SwitchToSyncProfileEditMode(False)

                If x = Windows.Forms.DialogResult.Yes Then
                    SaveDeviceSettings()
                End If
                _editingSyncProfile = False
            End If

            ' _selectedDevice is queued, carrying the drive letter copied at selection or set by
            ' MountSingleInstanceDevices.
            ManageDeviceSynchronization(_selectedDevice, True)
        ElseIf _devicesBeingSynched.LastIndexOf(_selectedDevice) = -1 Then
            If _editingSyncProfile Then
                Dim x As System.Windows.Forms.DialogResult = MessageBox.Show( _
                "Would you like to save any changes?", _
                "Save...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                System.Console.WriteLine(CInt(x))

                ' The save and cancel buttons are hidden whatever the answer, before anything is
                ' saved.
                SwitchToSyncProfileEditMode(False)

                If x = Windows.Forms.DialogResult.Yes Then
                    SaveDeviceSettings()
                End If
                _editingSyncProfile = False
            End If

            ' The same call as in the branch with nothing syncing; only the busy check differed.
            ManageDeviceSynchronization(_selectedDevice, True)
        Else
            System.Windows.Forms.MessageBox.Show("Please wait until the synchronization of this device is complete.", "Device Being Synchronized", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub cmExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmExpandAll.Click
        tvContentSelected.ExpandAll()
    End Sub

    Private Sub cmCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmCollapseAll.Click
        tvContentSelected.CollapseAll()
    End Sub

    ''' <summary>
    ''' Blocked while the selected device syncs, like AfterCheck. Edit mode is turned on here
    ''' because the check changes below are made by code and AfterCheck does not act on them; for
    ''' the same reason the children are set by an explicit loop rather than by the cascade.
    ''' </summary>
    Private Sub cmCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmCheckAll.Click
        If _devicesBeingSynched.Count = 0 OrElse _devicesBeingSynched.LastIndexOf(_selectedDevice) = -1 Then
            If Not _editingSyncProfile Then
                SwitchToSyncProfileEditMode(True)
            End If

            For Each tnTop As TreeNode In tvContentSelected.Nodes
                tnTop.Checked = True
                If tnTop.Nodes.Count > 0 Then
                    For Each tn As TreeNode In tnTop.Nodes
                        tn.Checked = True
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Blocked and handled the same way as Check All: edit mode comes from here, and the children
    ''' are cleared by the explicit loop because AfterCheck does not cascade code changes.
    ''' </summary>
    Private Sub cmUncheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmUncheckAll.Click
        If _devicesBeingSynched.Count = 0 OrElse _devicesBeingSynched.LastIndexOf(_selectedDevice) = -1 Then
            If Not _editingSyncProfile Then
                SwitchToSyncProfileEditMode(True)
            End If
            For Each tnTop As TreeNode In tvContentSelected.Nodes

                tnTop.Checked = False
                If tnTop.Nodes.Count > 0 Then
                    For Each tn As TreeNode In tnTop.Nodes
                        tn.Checked = False
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Redraws the panels from the feeds' stored settings for the selected device.
    ''' </summary>
    Private Sub cmRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRefresh.Click
        If Not _selectedDevice Is Nothing Then
            ShowDeviceSettings()
        End If
    End Sub

    ''' <summary>
    ''' Every resize goes through DistributeWidthBetweenPanels, which acts only while the main form
    ''' is Normal.
    ''' </summary>
    Private Sub SynchronizationPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        DistributeWidthBetweenPanels()
    End Sub

    Private Sub btnResetSyncHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetSyncHistory.Click
        ResetDeviceProfile()
    End Sub

    ''' <summary>
    ''' Leaves edit mode and redraws the panels from the feeds, which drops the unsaved changes.
    ''' </summary>
    Private Sub btnCancelProfileChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelProfileChanges.Click
        SwitchToSyncProfileEditMode(False)
        ShowDeviceSettings()
    End Sub

    ''' <summary>
    ''' Hides the edit buttons and then writes the panels to the feeds.
    ''' </summary>
    Private Sub btnSaveProfileSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveProfileSettings.Click
        SwitchToSyncProfileEditMode(False)
        SaveDeviceSettings()
    End Sub

    ''' <summary>
    ''' Shared by both count boxes. Enter closes the count menu; top-row digits, keypad digits and
    ''' Backspace pass; every other key sets the flag. The flag is cleared on every key so that only
    ''' the current key counts.
    ''' </summary>
    Private Sub txtSyncItemCount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSyncItemCount.KeyDown, txtDefaultSyncItemCount.KeyDown
        _nonNumberEntered = False
        ' Determine whether the keystroke is a number from the top of the keyboard.
        If e.KeyCode = Keys.Enter Then
            cmLVContentItemCount.Close(ToolStripDropDownCloseReason.CloseCalled)
        ElseIf e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            ' Determine whether the keystroke is a number from the keypad.
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then
                ' Determine whether the keystroke is a backspace.
                If e.KeyCode <> Keys.Back Then
                    ' A key other than 0-9 or backspace was pressed; discard it.
                    _nonNumberEntered = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyPress follows KeyDown for character keys, so setting Handled here keeps the flagged
    ''' character out of the box.
    ''' </summary>
    Private Sub txtSyncItemCount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSyncItemCount.KeyPress, txtDefaultSyncItemCount.KeyPress
        ' Check for the flag being set in the KeyDown event.
        If _nonNumberEntered = True Then
            ' Stop the character from being entered into the control.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box applies its value as this feed's custom count.
    ''' </summary>
    Private Sub txtSyncItemCount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSyncItemCount.LostFocus
        ChangeCustomSyncItemCount(False)
    End Sub



    ''' <summary>
    ''' Checks the default option and stores -1, so the feed follows the app default.
    ''' </summary>
    Private Sub cmUseDefaultSyncItemCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmUseDefaultSyncItemCount.Click
        Me.cmUseDefaultSyncItemCount.Checked = True
        Me.cmUseCustSyncItemCount.Checked = False
        ChangeCustomSyncItemCount(True)
    End Sub

    ''' <summary>
    ''' Sets every Recent feed to -1 for this device and relabels it with the current default; the
    ''' change goes straight into the feeds without opening edit mode.
    ''' </summary>
    Private Sub cmResetAllItemCountToDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmResetAllItemCountToDefault.Click
        For Each lvi As ListViewItem In lvContentRecentItems.Items
            For i As Integer = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = CType(lvi.Tag, Integer) Then
                    _caller._allFeeds(i).SyncRecentCount(_selectedDevice.Device.DeviceID) = -1
                    lvi.Text = _
                        lvi.Text.Substring(0, lvi.Text.LastIndexOf("(")) & "(" & CStr(_caller._appSettings.DefaultSyncItemCount) & ")"
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Leaving the default box stores the app default and relabels the feeds that use it.
    ''' </summary>
    Private Sub txtDefaultSyncItemCount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefaultSyncItemCount.LostFocus
        ChangeDefaultSyncItemCount()
    End Sub

    ''' <summary>
    ''' Checks the custom option and applies the text box value.
    ''' </summary>
    Private Sub cmUseCustSyncItemCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmUseCustSyncItemCount.Click
        Me.cmUseDefaultSyncItemCount.Checked = False
        Me.cmUseCustSyncItemCount.Checked = True
        ChangeCustomSyncItemCount(False)
    End Sub

    ''' <summary>
    ''' Only checked top-level feed nodes move. They are collected first so
    ''' ManuallyMoveNodesFromTreeView can remove them from the tree without changing the collection
    ''' being enumerated.
    ''' </summary>
    Private Sub cmTVMoveToUnassigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmTVMoveToUnassigned.Click
        Dim toRemove As New List(Of TreeNode)
        For Each tn As TreeNode In Me.tvContentSelected.Nodes
            If tn.Checked Then
                toRemove.Add(tn)
            End If
        Next
        If toRemove.Count > 0 Then ManuallyMoveNodesFromTreeView(toRemove, Me.lvContentUnassigned)
    End Sub

    ''' <summary>
    ''' Same as the move to Unassigned, with All Items as the target.
    ''' </summary>
    Private Sub cmTVMoveToAllItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmTVMoveToAllItems.Click
        Dim toRemove As New List(Of TreeNode)
        For Each tn As TreeNode In Me.tvContentSelected.Nodes
            If tn.Checked Then
                toRemove.Add(tn)
            End If
        Next
        If toRemove.Count > 0 Then ManuallyMoveNodesFromTreeView(toRemove, Me.lvContentAll)
    End Sub

    ''' <summary>
    ''' Same again with Recent Items, where each moved feed gets its count suffix.
    ''' </summary>
    Private Sub cmTVMoveToRecent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmTVMoveToRecent.Click
        Dim toRemove As New List(Of TreeNode)
        For Each tn As TreeNode In Me.tvContentSelected.Nodes
            If tn.Checked Then
                toRemove.Add(tn)
            End If
        Next
        If toRemove.Count > 0 Then ManuallyMoveNodesFromTreeView(toRemove, Me.lvContentRecentItems)

    End Sub

#End Region


End Class
