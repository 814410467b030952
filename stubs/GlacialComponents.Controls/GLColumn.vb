' Stand-in for GlacialComponents.Controls (the GlacialList list control): its columns and the
' enums that DownloadMonitorPanel's designer sets. Only the values the designer names are here.
Imports System.Collections.ObjectModel

Public Enum GLActivatedEmbeddedTypes
    None
End Enum

Public Enum GLControlStyles
    XP
End Enum

Public Enum GLGridLines
    gridBoth
End Enum

''' <summary>How grid lines are drawn; gridNone draws none.</summary>
Public Enum GLGridLineStyles
    gridNone
End Enum

Public Enum GLGridTypes
    gridNormal
End Enum

Public Enum SortTypes
    InsertionSort
End Enum

''' <summary>
''' A column of a GlacialList: its header text and alignment, its width, and whether its cells
''' show a check box (the sub-item's Checked).
''' </summary>
Public Class GLColumn
    Public Property Name As String = ""
    Public Property Text As String = ""
    Public Property Width As Integer = 100
    Public Property TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property CheckBoxes As Boolean
    Public Property ImageIndex As Integer = -1
    Public Property NumericSort As Boolean
    Public Property ActivatedEmbeddedType As GLActivatedEmbeddedTypes = GLActivatedEmbeddedTypes.None
End Class

Public Class GLColumnCollection
    Inherits Collection(Of GLColumn)

    Public Sub AddRange(ByVal columns As GLColumn())
        For Each c As GLColumn In columns
            Me.Add(c)
        Next
    End Sub
End Class
