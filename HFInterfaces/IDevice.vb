Imports HappyFishDataSource

''' <summary>
''' A device plug-in. The program finds the classes implementing this interface in the DLLs of
''' its plugins folder and binds each to its rows in the devices table.
''' </summary>
Public Interface IDevice
    ReadOnly Property IsSingleInstanceDevice() As Boolean
    ReadOnly Property RequiredComponenets() As String()
    ReadOnly Property MenuText() As String
    ReadOnly Property DeviceType() As Integer
    ReadOnly Property IsAvailable() As Boolean
    ReadOnly Property DeviceID() As Integer
    ReadOnly Property DeviceTag() As String
    Property Name() As String
    Property AutoSync() As Boolean
    Property SyncDir() As String
    Property SyncCancelRequested() As Boolean

    Sub Initialize(ByVal Parent As IParent, ByRef AllFeeds As List(Of ILocalFeed), ByRef ds As dsHappyFish, ByRef ta As dsHappyFishTableAdapters.devicesTableAdapter, ByVal InstallationID As String)
    Sub FillDeviceInfo(ByRef dr As dsHappyFish.devicesRow)
    Sub AssociateDevice()
    Sub DisassociateDevice()
    Sub ShowSettingsDialog()
    Sub Synchronize(ByVal cdArgs As IConnectedDeviceArgs, ByVal DefaultSyncItemCount As Integer)
End Interface
