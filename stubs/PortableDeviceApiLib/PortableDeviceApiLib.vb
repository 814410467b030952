' Stand-in for Windows Portable Devices (PortableDeviceApiLib, the device API through which MTP
' players are found and read). Only the members the program calls are here. The devices are the
' ones held in PortableDeviceManagerClass.Devices: none, unless one is added to it, each a tree of
' PortableDeviceObject with the root object "DEVICE".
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
        Sub SetGuidValue(ByVal key As _tagpropertykey, ByVal Value As Guid)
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

    ''' <summary>
    ''' One object on a device (the device itself, a storage, a folder or a file): its property
    ''' values, its children and, for a file, its contents (its one resource).
    ''' </summary>
    Public Class PortableDeviceObject
        Public ReadOnly ObjectID As String
        Public ReadOnly Values As New PortableDeviceTypesLib.PortableDeviceValues
        Public ReadOnly Children As New List(Of PortableDeviceObject)
        Public Contents As Byte()

        ''' <summary>The key under which an object's contents are read.</summary>
        Public Shared ReadOnly DefaultResource As New _tagpropertykey With {.fmtid = New Guid("E81E79BE-34F0-41BF-B53F-F1A06AE87842"), .pid = 0}

        Public Sub New(ByVal objectID As String)
            Me.ObjectID = objectID
        End Sub

        Friend Function Find(ByVal objectID As String) As PortableDeviceObject
            If Me.ObjectID = objectID Then Return Me
            For Each c As PortableDeviceObject In Children
                Dim found As PortableDeviceObject = c.Find(objectID)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Friend Shared Function FindOrFail(ByVal root As PortableDeviceObject, ByVal objectID As String) As PortableDeviceObject
            Dim o As PortableDeviceObject = root.Find(objectID)
            If o Is Nothing Then Throw New COMException("Object not found: " & objectID, &H80070490)
            Return o
        End Function
    End Class

    Public Class PortableDeviceManagerClass

        ''' <summary>The connected devices by their PnP device ID, each with its root object "DEVICE".</summary>
        Public Shared ReadOnly Devices As New Dictionary(Of String, PortableDeviceObject)

        ''' <summary>
        ''' With no array, only sets the count of devices; otherwise fills the array with up to
        ''' pcPnPDeviceIDs IDs and sets the count to how many were written.
        ''' </summary>
        Public Sub GetDevices(ByRef pPnPDeviceIDs() As String, ByRef pcPnPDeviceIDs As UInteger)
            SyncLock Devices
                If pPnPDeviceIDs Is Nothing Then
                    pcPnPDeviceIDs = CUInt(Devices.Count)
                Else
                    Dim n As UInteger = 0
                    For Each id As String In Devices.Keys
                        If n >= pcPnPDeviceIDs OrElse n >= pPnPDeviceIDs.Length Then Exit For
                        pPnPDeviceIDs(CInt(n)) = id
                        n += 1UI
                    Next
                    pcPnPDeviceIDs = n
                End If
            End SyncLock
        End Sub

    End Class

    Public Class PortableDeviceClass
        Implements PortableDevice

        Private _root As PortableDeviceObject

        Public Sub Open(ByVal pszPnPDeviceID As String, ByVal pClientInfo As IPortableDeviceValues) Implements PortableDevice.Open
            SyncLock PortableDeviceManagerClass.Devices
                If Not PortableDeviceManagerClass.Devices.TryGetValue(pszPnPDeviceID, _root) Then
                    Throw New COMException("Device not found: " & pszPnPDeviceID, &H80070490)
                End If
            End SyncLock
        End Sub

        Public Sub Content(ByRef ppContent As IPortableDeviceContent) Implements PortableDevice.Content
            If _root Is Nothing Then Throw New COMException("The device is not open.", &H8007000D)
            ppContent = New DeviceContent(_root)
        End Sub

        Public Sub Close() Implements PortableDevice.Close
            _root = Nothing
        End Sub

    End Class

    Friend Class DeviceContent
        Implements IPortableDeviceContent, IPortableDeviceProperties, IPortableDeviceResources

        Private _root As PortableDeviceObject

        Public Sub New(ByVal root As PortableDeviceObject)
            _root = root
        End Sub

        Public Sub EnumObjects(ByVal dwFlags As UInteger, ByVal pszParentObjectID As String, ByVal pFilter As IPortableDeviceValues, ByRef ppenum As IEnumPortableDeviceObjectIDs) Implements IPortableDeviceContent.EnumObjects
            Dim ids As New List(Of String)
            For Each c As PortableDeviceObject In PortableDeviceObject.FindOrFail(_root, pszParentObjectID).Children
                ids.Add(c.ObjectID)
            Next
            ppenum = New ObjectIDEnumerator(ids)
        End Sub

        Public Sub Properties(ByRef ppProperties As IPortableDeviceProperties) Implements IPortableDeviceContent.Properties
            ppProperties = Me
        End Sub

        Public Sub Transfer(ByRef ppResources As IPortableDeviceResources) Implements IPortableDeviceContent.Transfer
            ppResources = Me
        End Sub

        ''' <summary>Copies the asked-for values the object has; keys it lacks are left out.</summary>
        Public Sub GetValues(ByVal pszObjectID As String, ByVal pKeys As IPortableDeviceKeyCollection, ByRef ppValues As IPortableDeviceValues) Implements IPortableDeviceProperties.GetValues
            Dim o As PortableDeviceObject = PortableDeviceObject.FindOrFail(_root, pszObjectID)
            Dim result As New PortableDeviceTypesLib.PortableDeviceValues
            Dim count As UInteger
            pKeys.GetCount(count)
            For i As Integer = 0 To CInt(count) - 1
                Dim key As _tagpropertykey
                pKeys.GetAt(CUInt(i), key)
                result.CopyFrom(o.Values, key)
            Next
            ppValues = result
        End Sub

        Public Sub GetSupportedResources(ByVal pszObjectID As String, ByRef ppKeys As IPortableDeviceKeyCollection) Implements IPortableDeviceResources.GetSupportedResources
            Dim keys As New PortableDeviceTypesLib.PortableDeviceKeyCollection
            If PortableDeviceObject.FindOrFail(_root, pszObjectID).Contents IsNot Nothing Then keys.Add(PortableDeviceObject.DefaultResource)
            ppKeys = keys
        End Sub

        Public Sub GetStream(ByVal pszObjectID As String, ByVal key As _tagpropertykey, ByVal dwMode As UInteger, ByRef pdwOptimalBufferSize As UInteger, ByRef ppStream As IStream) Implements IPortableDeviceResources.GetStream
            Dim o As PortableDeviceObject = PortableDeviceObject.FindOrFail(_root, pszObjectID)
            If o.Contents Is Nothing OrElse Not key.Equals(PortableDeviceObject.DefaultResource) Then
                Throw New COMException("Resource not supported.", &H80070032)
            End If
            ppStream = New ResourceStream(o.Contents)
        End Sub

    End Class

    Friend Class ObjectIDEnumerator
        Implements IEnumPortableDeviceObjectIDs

        Private _ids As List(Of String)
        Private _position As Integer

        Public Sub New(ByVal ids As List(Of String))
            _ids = ids
        End Sub

        Public Sub [Next](ByVal cObjects As UInteger, ByRef pObjIDs As String, ByRef pcFetched As UInteger) Implements IEnumPortableDeviceObjectIDs.Next
            If cObjects > 0 AndAlso _position < _ids.Count Then
                pObjIDs = _ids(_position)
                _position += 1
                pcFetched = 1
            Else
                pcFetched = 0
            End If
        End Sub

    End Class

    Friend Class ResourceStream
        Implements IStream

        Private _data As IO.MemoryStream

        Public Sub New(ByVal contents As Byte())
            _data = New IO.MemoryStream(contents, False)
        End Sub

        Public Sub RemoteRead(ByVal pv() As Byte, ByVal cb As UInteger, ByRef pcbRead As UInteger) Implements IStream.RemoteRead
            pcbRead = CUInt(_data.Read(pv, 0, CInt(Math.Min(cb, CUInt(pv.Length)))))
        End Sub

    End Class

End Namespace
