' Stand-in for System.Management (WMI, Windows Management Instrumentation). Only the query the
' program and its plug-ins make is answered: "SELECT * FROM Win32_LogicalDisk", listing the drives.
' A drive is a folder named like "E:" in the working folder, which is where a path such as
' "E:\hf.dat" is found when the program runs off Windows. Its volume label (VolumeName) is the
' text of the file label.txt in that folder; a drive without that file has no label ("").
Imports System.IO
Imports System.Text.RegularExpressions

Namespace System.Management

    ''' <summary>
    ''' Runs a WQL query of the form "SELECT * FROM class".
    ''' </summary>
    Public Class ManagementObjectSearcher

        Private _queryString As String

        Public Sub New(ByVal queryString As String)
            _queryString = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim m As Match = Regex.Match(_queryString, "^\s*SELECT\s+\*\s+FROM\s+(\w+)\s*$", RegexOptions.IgnoreCase)
            If Not m.Success OrElse Not String.Equals(m.Groups(1).Value, "Win32_LogicalDisk", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Query not supported: " & _queryString)
            End If

            Dim disks As New List(Of ManagementObject)
            For Each d As String In Directory.GetDirectories(Directory.GetCurrentDirectory())
                Dim name As String = Path.GetFileName(d)
                If Regex.IsMatch(name, "^[A-Za-z]:$") Then
                    Dim o As New ManagementObject()
                    o.Properties("DeviceID") = name.ToUpperInvariant()
                    Dim label As String = Path.Combine(d, "label.txt")
                    o.Properties("VolumeName") = If(File.Exists(label), File.ReadAllText(label).Trim(), "")
                    disks.Add(o)
                End If
            Next
            disks.Sort(Function(a, b) String.CompareOrdinal(CStr(a("DeviceID")), CStr(b("DeviceID"))))
            Return New ManagementObjectCollection(disks)
        End Function

    End Class

    ''' <summary>
    ''' The objects a query returned.
    ''' </summary>
    Public Class ManagementObjectCollection
        Implements IEnumerable(Of ManagementObject)

        Private _items As List(Of ManagementObject)

        Friend Sub New(ByVal items As List(Of ManagementObject))
            _items = items
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
            Return _items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function

    End Class

    ''' <summary>
    ''' One WMI object: its properties by name, as o("DeviceID").
    ''' </summary>
    Public Class ManagementObject

        Friend Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If Not Properties.ContainsKey(propertyName) Then
                    Throw New ManagementException("Not found: " & propertyName)
                End If
                Return Properties(propertyName)
            End Get
        End Property

    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
