''' <summary>
''' Empty class with no members, so instances carry no state.
''' </summary>
Public Class ID3TagPrefs

End Class
