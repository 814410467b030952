''' <summary>
''' Kinds of device stored in devices.devicetype. The plug-ins return their own numbers from
''' IDevice.DeviceType (1 simple device, 2 iPod, 3 iTunes); MTP players, found by the program
''' itself, take the next number so that no plug-in's row is taken for one.
''' </summary>
Public Enum DeviceTypes
    MTP = 4
End Enum
