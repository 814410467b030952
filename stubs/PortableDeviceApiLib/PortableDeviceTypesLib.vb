' Stand-in for Windows Portable Devices' type library (PortableDeviceTypesLib): the collections of
' property values and property keys passed to and from the device API.
Imports System.Runtime.InteropServices
Imports PortableDeviceApiLib

Namespace PortableDeviceTypesLib

    Public Class PortableDeviceValues
        Implements IPortableDeviceValues

        Private _values As New Dictionary(Of _tagpropertykey, Object)

        Public Sub SetStringValue(ByVal key As _tagpropertykey, ByVal Value As String) Implements IPortableDeviceValues.SetStringValue
            _values(key) = Value
        End Sub

        Public Sub GetStringValue(ByVal key As _tagpropertykey, ByRef pValue As String) Implements IPortableDeviceValues.GetStringValue
            pValue = DirectCast(GetValue(key), String)
        End Sub

        Public Sub SetUnsignedIntegerValue(ByVal key As _tagpropertykey, ByVal Value As UInteger) Implements IPortableDeviceValues.SetUnsignedIntegerValue
            _values(key) = Value
        End Sub

        ''' <summary>
        ''' No setter in this stub stores a Guid, so this always throws: element not found, or an
        ''' invalid cast when a string or number is stored. The real collection also has
        ''' SetGuidValue.
        ''' </summary>
        Public Sub GetGuidValue(ByVal key As _tagpropertykey, ByRef pValue As Guid) Implements IPortableDeviceValues.GetGuidValue
            pValue = DirectCast(GetValue(key), Guid)
        End Sub

        Private Function GetValue(ByVal key As _tagpropertykey) As Object
            Dim v As Object = Nothing
            If Not _values.TryGetValue(key, v) Then Throw New COMException("Element not found.", &H80070490)
            Return v
        End Function

    End Class

    Public Class PortableDeviceKeyCollection
        Implements IPortableDeviceKeyCollection

        Private _keys As New List(Of _tagpropertykey)

        Public Sub Add(ByVal key As _tagpropertykey) Implements IPortableDeviceKeyCollection.Add
            _keys.Add(key)
        End Sub

        Public Sub GetCount(ByRef pcElems As UInteger) Implements IPortableDeviceKeyCollection.GetCount
            pcElems = CUInt(_keys.Count)
        End Sub

        Public Sub GetAt(ByVal dwIndex As UInteger, ByRef pKey As _tagpropertykey) Implements IPortableDeviceKeyCollection.GetAt
            pKey = _keys(CInt(dwIndex))
        End Sub

    End Class

End Namespace
