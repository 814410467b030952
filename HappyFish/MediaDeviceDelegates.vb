Imports HFInterfaces

''' <summary>
''' Passed to subscribers of HappyFish about when
''' a media device is connected in a sync event
''' </summary>
''' <remarks></remarks>
Public Class ConnectedDeviceArgs
    Implements IConnectedDeviceArgs

#Region "Constructors"
    ''' <summary>
    ''' Setting both values through Initialize keeps construction and reinitialisation identical.
    ''' </summary>
    Public Sub New(LetterOfDrive As Char, IsManualSynchronization As Boolean)
        Initialize(LetterOfDrive, IsManualSynchronization)
    End Sub
#End Region

    ''' <summary>
    ''' Public and part of the interface, so both values can change after construction despite the
    ''' read-only properties.
    ''' </summary>
    Public Sub Initialize(LetterOfDrive As Char, IsManualSynchronization As Boolean) Implements IConnectedDeviceArgs.Initialize
        _driveLetter = LetterOfDrive
        _isManualSync = IsManualSynchronization
    End Sub

#Region "Properties"
    Public ReadOnly Property DriveLetter() As Char Implements IConnectedDeviceArgs.DriveLetter
        Get
            Return _driveLetter
        End Get
    End Property
    Private _driveLetter As Char
    Public ReadOnly Property IsManualSync As Boolean Implements IConnectedDeviceArgs.IsManualSync
        Get
            Return _isManualSync
        End Get
    End Property
    Private _isManualSync As Boolean
#End Region
End Class

''' <summary>
''' Passed to HappyFish subscribers when
''' a media device is mounted as a drive
''' </summary>
''' <remarks></remarks>
Public Class MountDeviceArgs
    Inherits EventArgs
    ''' <summary>
    ''' Public fields, so any subscriber can overwrite them.
    ''' </summary>
    Public DeviceTag As String
    Public DriveLetter As Char
    Public Sub New(ByVal DevicesTag As String, ByVal DrivesLetter As Char)
        Me.DeviceTag = DevicesTag
        Me.DriveLetter = DrivesLetter
    End Sub
End Class
