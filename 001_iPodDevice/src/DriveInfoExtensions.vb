Imports System.IO
Imports System.Runtime.CompilerServices

''' <summary>
''' The iPod is told from the other drives by its volume label, which iTunes shows as the iPod's name.
''' </summary>
Module DriveInfoExtensions
    ''' <summary>
    ''' The drive's volume label.
    ''' </summary>
    <Extension()> _
    Public Function GetVolumeName(ByVal d As DriveInfo) As String
        Return d.VolumeLabel
    End Function
End Module
