' Carries one download's byte counts and its list row, and applies them to the ProgressBar held in
' that row's subitem 2 and the status text in subitem 3. UpdateProgressBar has two modes: when
' ResetDueToError is set it forces the bar to full or empty according to ResetType; otherwise it
' resizes the bar to TotalBytesToGet and moves it to BytesReadSoFar. Callers set the reset fields
' after construction and before calling UpdateProgressBar.
Imports GlacialComponents.Controls

Public Class DownloadProgressArgs
    Inherits EventArgs
    Public TotalBytesToGet As Integer
    Public BytesReadSoFar As Integer
    ''' <summary>
    ''' When True, the byte counts are ignored and the bar jumps to one end: Maximum for Success,
    ''' Minimum for the default Failure.
    ''' </summary>
    Public ResetDueToError As Boolean = False
    Public ResetType As ResetTypes = ResetTypes.Failure
    Public GlacialListViewItem As GLItem

    Public Enum ResetTypes
        Success
        Failure
    End Enum

    ''' <summary>
    ''' Subitem 2 of glvi must hold a ProgressBar, or every DirectCast in UpdateProgressBar throws
    ''' InvalidCastException.
    ''' </summary>
    Public Sub New(ByVal FileSizeInBytes As Integer, ByVal FileBytesRead As Integer, ByRef glvi As GLItem)
        Me.TotalBytesToGet = FileSizeInBytes
        Me.BytesReadSoFar = FileBytesRead
        Me.GlacialListViewItem = glvi
    End Sub

    Public Sub UpdateProgressBar()
        If Me.ResetDueToError = True Then
            If Me.ResetType = ResetTypes.Success Then
                DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Value = DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Maximum
            Else
                DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Value = DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Minimum
            End If
        Else
            ' An out-of-range Value is clamped first, and the byte counts are not applied on this
            ' call.
            If DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Value > DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Maximum Then
                DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Value = DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Maximum
            ElseIf TotalBytesToGet >= 0 Then
                ' Maximum is reset from TotalBytesToGet on every call; an unknown length (-1)
                ' leaves the bar as it is.
                DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Maximum = TotalBytesToGet
                ' The reported file size may be smaller than what is actually downloaded
                If BytesReadSoFar > DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Maximum Then
                    ' For example, TotalBytesToGet 1000 and BytesReadSoFar 1200 give Maximum 1000
                    ' and Value 1000, which keeps Value in range.
                    DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Value = DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Maximum
                Else
                    DirectCast(Me.GlacialListViewItem.SubItems(2).Control, ProgressBar).Value = BytesReadSoFar
                End If
            End If
        End If
    End Sub

    Public Sub SetDownloadStatus(ByVal Status As String)
        ' Subitem 3 is the row's status text, set separately from the progress bar.
        Me.GlacialListViewItem.SubItems(3).Text = Status
    End Sub

End Class
