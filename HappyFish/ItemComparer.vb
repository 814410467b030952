''' <summary>
''' Orders two objects by the criterion string fixed at construction: "title" uses string
''' comparison, while "pubDate" and "dateAquired" use date comparison. Any other criterion, or any
''' comparison that throws, returns 0, so the pair counts as equal.
''' </summary>
Public Class ItemComparer
    Implements System.Collections.IComparer

    Dim _criteria As String

    Public Sub New(ByVal Criteria As String)
        _criteria = Criteria
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Try
            Select Case _criteria
                Case "title"
                    Return String.Compare(x, y)
                Case "pubDate"
                    Return Date.Compare(x, y)
                Case "dateAquired"
                    Return Date.Compare(x, y)
            End Select
        Catch ex As Exception

        End Try

    End Function
End Class
