''' <summary>
''' The program's side of a device plug-in: the plug-in reports back through it.
''' </summary>
Public Interface IParent
    Enum DeviceConnctionStates
        Connected
    End Enum

    Sub FinishDeviceAssociation(ByVal DeviceID As Integer)
    Sub DissassociateDevice(ByVal DeviceID As Integer)
    Sub DeviceSynchronizationComplete(ByVal DeviceID As Integer)
    Sub DisplayAlertMessage(ByVal Message As String, ByVal Caption As String, ByVal Button As MessageBoxButtons, ByVal Icon As MessageBoxIcon)
    Sub DeviceConnectionStatusChanged(ByVal DeviceID As Integer, ByVal State As DeviceConnctionStates)
    Sub ShowMirroredDeleteResults(ByRef lfi As ILocalFeedItem)
End Interface
