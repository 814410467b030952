Imports System.Management
Imports System.Runtime.CompilerServices

''' <summary>
''' The iPod is told from the other drives by its volume label, which iTunes shows as the iPod's name.
''' </summary>
Module LogicalDiskExtensions
    ''' <summary>
    ''' The volume label of a Win32_LogicalDisk.
    ''' </summary>
    <Extension()> _
    Public Function GetVolumeName(ByVal d As ManagementObject) As String
        Return CStr(d("VolumeName"))
    End Function
End Module
