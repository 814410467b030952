Imports System.Threading

''' <summary>
''' Handles the exceptions no other code caught (Application.ThreadException) and reports them
''' as the allowErrorReport setting says: 0 sends the report, 1 asks first through the
''' ErrorReportSender dialog, 2 never sends.
''' </summary>
Public Class CleanUpOnIsle7

    Public Sub MopUp(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        Dim report As String = My.Application.Info.Title & " " & My.Application.Info.Version.ToString & vbCrLf & e.Exception.ToString
        Console.WriteLine(report)
        Select Case My.Settings.allowErrorReport
            Case 0
                Try
                    Dim erp As New hferror.hferrorreport
                    erp.PostError(report)
                Catch ex As Exception
                    Console.WriteLine("error report not sent.")
                    Console.WriteLine(ex.ToString)
                End Try
            Case 1
                Dim ers As New ErrorReportSender(report)
                ers.ShowDialog()
        End Select
    End Sub

End Class
