' Stand-in for Windows Portable Devices (PortableDeviceApiLib, the device API through which MTP
' players are found and read). Only the members the program calls are here. No portable device is
' connected: the manager lists none and none can be opened.
Imports System.Runtime.InteropServices

Namespace PortableDeviceApiLib

    ''' <summary>
    ''' A property key: the property set's GUID and the property's number in it.
    ''' </summary>
    Public Structure _tagpropertykey
        Public fmtid As Guid
        Public pid As UInteger
    End Structure

    Public Interface IPortableDeviceValues
        Sub SetStringValue(ByVal key As _tagpropertykey, ByVal Value As String)
        Sub GetStringValue(ByVal key As _tagpropertykey, ByRef pValue As String)
        Sub SetUnsignedIntegerValue(ByVal key As _tagpropertykey, ByVal Value As UInteger)
        Sub GetGuidValue(ByVal key As _tagpropertykey, ByRef pValue As Guid)
    End Interface

    Public Interface IPortableDeviceKeyCollection
        Sub Add(ByVal key As _tagpropertykey)
        Sub GetCount(ByRef pcElems As UInteger)
        Sub GetAt(ByVal dwIndex As UInteger, ByRef pKey As _tagpropertykey)
    End Interface

    Public Interface IEnumPortableDeviceObjectIDs
        ''' <summary>Hands out the next object ID; pcFetched is 0 when there are no more.</summary>
        Sub [Next](ByVal cObjects As UInteger, ByRef pObjIDs As String, ByRef pcFetched As UInteger)
    End Interface

    Public Interface IPortableDeviceProperties
        Sub GetValues(ByVal pszObjectID As String, ByVal pKeys As IPortableDeviceKeyCollection, ByRef ppValues As IPortableDeviceValues)
    End Interface

    Public Interface IStream
        ''' <summary>Reads up to cb bytes into pv; pcbRead is 0 at the end of the stream.</summary>
        Sub RemoteRead(ByVal pv() As Byte, ByVal cb As UInteger, ByRef pcbRead As UInteger)
    End Interface

    Public Interface IPortableDeviceResources
        Sub GetSupportedResources(ByVal pszObjectID As String, ByRef ppKeys As IPortableDeviceKeyCollection)
        Sub GetStream(ByVal pszObjectID As String, ByVal key As _tagpropertykey, ByVal dwMode As UInteger, ByRef pdwOptimalBufferSize As UInteger, ByRef ppStream As IStream)
    End Interface

    Public Interface IPortableDeviceContent
        Sub EnumObjects(ByVal dwFlags As UInteger, ByVal pszParentObjectID As String, ByVal pFilter As IPortableDeviceValues, ByRef ppenum As IEnumPortableDeviceObjectIDs)
        Sub Properties(ByRef ppProperties As IPortableDeviceProperties)
        Sub Transfer(ByRef ppResources As IPortableDeviceResources)
    End Interface

    Public Interface PortableDevice
        Sub Open(ByVal pszPnPDeviceID As String, ByVal pClientInfo As IPortableDeviceValues)
        Sub Content(ByRef ppContent As IPortableDeviceContent)
        Sub Close()
    End Interface

    Public Class PortableDeviceManagerClass

        ''' <summary>Sets the count of devices, which is always 0 here.</summary>
        Public Sub GetDevices(ByRef pPnPDeviceIDs() As String, ByRef pcPnPDeviceIDs As UInteger)
            pcPnPDeviceIDs = 0
        End Sub

    End Class

    Public Class PortableDeviceClass
        Implements PortableDevice

        Public Sub Open(ByVal pszPnPDeviceID As String, ByVal pClientInfo As IPortableDeviceValues) Implements PortableDevice.Open
            Throw New COMException("Device not found: " & pszPnPDeviceID, &H80070490)
        End Sub

        Public Sub Content(ByRef ppContent As IPortableDeviceContent) Implements PortableDevice.Content
            Throw New COMException("The device is not open.", &H8007000D)
        End Sub

        Public Sub Close() Implements PortableDevice.Close
        End Sub

    End Class

End Namespace
