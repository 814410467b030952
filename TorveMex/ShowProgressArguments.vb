''' <summary>
''' Carries a status message and a flag telling whether the reported work has finished.
''' </summary>
Public Class ShowProgressArguments

#Region " Fields "

    Public Message As String
    Public Complete As Boolean

#End Region

#Region " Constructor "

    Public Sub New(ByVal statusMessage As String, ByVal isComplete As Boolean)
        Message = statusMessage
        Complete = isComplete
    End Sub

#End Region

End Class
