' Declares a callback delegate taking a string array, and a structure of five 32-bit integers laid
' out like the Win32 volume broadcast header.
Imports System.Management
Imports System.Windows.Forms

Public Delegate Sub OtherInstanceCallback(ByVal args() As String)

Public Structure DEV_BROADCAST_VOLUME
    Dim dbcv_size As Integer
    Dim dbcv_devicetype As Integer
    Dim dbcv_reserved As Integer
    Dim dbcv_unitmask As Integer
    Dim dbcv_flags As Integer
End Structure
