''' <summary>
''' Parameters for automatic feed checking
''' </summary>
''' <remarks></remarks>
Public Class FeedCheckArguments
    Inherits EventArgs
    Public FeedsIDsToCheck() As Integer
    Public IsManualCheck As Boolean = False

    Public Sub New(ByVal LocalFeedIDsToCheck() As Integer, ByVal ManualCheck As Boolean)
        ' The caller's array reference is stored, not copied, so later edits by the caller show up
        ' here.
        Me.FeedsIDsToCheck = LocalFeedIDsToCheck
        Me.IsManualCheck = ManualCheck
    End Sub

    ''' <summary>
    ''' Wraps a single ID in a one-element array, so consumers always read FeedsIDsToCheck as an
    ''' array.
    ''' </summary>
    Public Sub New(ByVal LocalFeedIDsToCheck As Integer, ByVal ManualCheck As Boolean)
        Dim ary() As Integer = New Integer() {LocalFeedIDsToCheck}
        Me.FeedsIDsToCheck = ary
        Me.IsManualCheck = ManualCheck
    End Sub

End Class
