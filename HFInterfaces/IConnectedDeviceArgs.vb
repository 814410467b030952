''' <summary>
''' What a device plug-in is told when it is asked to synchronize: the drive letter the device
''' is mounted on and whether the user started the synchronization by hand.
''' </summary>
Public Interface IConnectedDeviceArgs
    Sub Initialize(ByVal LetterOfDrive As Char, ByVal IsManualSynchronization As Boolean)
    ReadOnly Property DriveLetter() As Char
    ReadOnly Property IsManualSync() As Boolean
End Interface
