''' <summary>
''' Asks for the user name and password of the custom proxy and hands them to the main form
''' (_proxyUserName, _proxyPassword), which the feed and download requests use.
''' </summary>
Public Class ProxyCredentialsDialog

    Private _caller As frmMain

    Public Sub New(ByVal caller As frmMain)
        ' This call is required by the designer.
        InitializeComponent()
        _caller = caller
        lblProxy.Text = "Proxy: " & My.Settings.proxyURL
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        _caller._proxyUserName = txtUserName.Text
        _caller._proxyPassword = txtPassword.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
