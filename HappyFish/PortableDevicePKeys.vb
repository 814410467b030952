Imports PortableDeviceApiLib

''' <summary>
''' The Windows Portable Devices property keys the device scan reads and sets (values of the
''' WPD headers: property set GUID and property id).
''' </summary>
Public Class PortableDevicePKeys
    Private Shared ReadOnly WPD_CLIENT_INFORMATION_PROPERTIES_V1 As New Guid("204D9F0C-2292-4080-9F42-40664E70F859")
    Private Shared ReadOnly WPD_DEVICE_PROPERTIES_V1 As New Guid("26D4979A-E643-4626-9E2B-736DC0C92FDC")
    Private Shared ReadOnly WPD_OBJECT_PROPERTIES_V1 As New Guid("EF6B490D-5CD8-437A-AFFC-DA8B60EE4A3C")
    Private Shared ReadOnly WPD_FUNCTIONAL_OBJECT_PROPERTIES_V1 As New Guid("8F052D93-ABCA-4FC5-A5AC-B01DF4DBE598")

    Public Shared ReadOnly WPD_CLIENT_NAME As _tagpropertykey = Key(WPD_CLIENT_INFORMATION_PROPERTIES_V1, 2)
    Public Shared ReadOnly WPD_CLIENT_MAJOR_VERSION As _tagpropertykey = Key(WPD_CLIENT_INFORMATION_PROPERTIES_V1, 3)
    Public Shared ReadOnly WPD_CLIENT_MINOR_VERSION As _tagpropertykey = Key(WPD_CLIENT_INFORMATION_PROPERTIES_V1, 4)
    Public Shared ReadOnly WPD_CLIENT_REVISION As _tagpropertykey = Key(WPD_CLIENT_INFORMATION_PROPERTIES_V1, 5)
    Public Shared ReadOnly WPD_DEVICE_PROTOCOL As _tagpropertykey = Key(WPD_DEVICE_PROPERTIES_V1, 6)
    Public Shared ReadOnly WPD_DEVICE_FRIENDLY_NAME As _tagpropertykey = Key(WPD_DEVICE_PROPERTIES_V1, 12)
    Public Shared ReadOnly WPD_OBJECT_ORIGINAL_FILE_NAME As _tagpropertykey = Key(WPD_OBJECT_PROPERTIES_V1, 12)
    Public Shared ReadOnly WPD_FUNCTIONAL_OBJECT_CATEGORY As _tagpropertykey = Key(WPD_FUNCTIONAL_OBJECT_PROPERTIES_V1, 2)

    Private Shared Function Key(ByVal fmtid As Guid, ByVal pid As UInteger) As _tagpropertykey
        Dim k As New _tagpropertykey
        k.fmtid = fmtid
        k.pid = pid
        Return k
    End Function
End Class

''' <summary>
''' The functional category GUIDs of the WPD headers that the device scan compares against.
''' </summary>
Public Class PortableDeviceGuids
    Public Shared ReadOnly WPD_FUNCTIONAL_CATEGORY_STORAGE As New Guid("23F05BBC-15DE-4C2A-A55B-A9AF5CE412EF")
End Class
