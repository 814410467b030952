''' <summary>
''' Shows the given error text in an editable box and posts whatever that box holds through
''' hferror.hferrorreport when Send is pressed, while Cancel closes without posting. Three radio
''' buttons store allowErrorReport as 0, 1 or 2, and Load checks the matching button from the saved
''' value.
''' </summary>
Public Class ErrorReportSender

    Private _report As String
    Sub New(ByVal ErrorText As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call

        txtErrorReport.Text = ErrorText
        _report = ErrorText

    End Sub
    
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click

        ' Posts the text shown in the report box, including any edits made there.
        Dim erp As New hferror.hferrorreport
        erp.PostError(txtErrorReport.Text)
        ' The form is hidden before the modal thank-you box, and it is closed only after that box
        ' is dismissed.
        Me.Hide()
        MsgBox("Thank you.")
        Me.Close()

    End Sub

    Private Sub rbSendErrorReports_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSendErrorReports.CheckedChanged
        If rbSendErrorReports.Checked = True Then
            My.Settings.allowErrorReport = 0
        End If
        ' This saves on every CheckedChanged, including when a button is unchecked, but only the
        ' newly checked button writes a value.
        My.Settings.Save()
    End Sub

    Private Sub rbRequestErrorReports_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRequestErrorReports.CheckedChanged
        If rbRequestErrorReports.Checked = True Then
            My.Settings.allowErrorReport = 1
        End If
        My.Settings.Save()
    End Sub

    Private Sub rbDoNotSendErrorReports_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDoNotSendErrorReports.CheckedChanged
        If rbDoNotSendErrorReports.Checked = True Then
            My.Settings.allowErrorReport = 2
        End If
        My.Settings.Save()
    End Sub

    Private Sub ErrorReportSender_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking a button here fires its handler, which saves the value again. Any value other
        ' than 0 or 1, such as 5, falls to Else and is rewritten as 2.
        If My.Settings.allowErrorReport = 0 Then
            rbSendErrorReports.Checked = True
        ElseIf My.Settings.allowErrorReport = 1 Then
            rbRequestErrorReports.Checked = True
        Else
            rbDoNotSendErrorReports.Checked = True
        End If

    End Sub

End Class
