''' <summary>
''' Asks where the HappyFish data file is. OK stores the chosen file in
''' My.Settings.localDataDirectory; Exit (or closing the dialog) sets the main form's
''' _exitRequestedByViaDataDialog so that the start goes no further.
''' </summary>
Public Class DataSourceDialog

    Private _caller As frmMain

    Public Sub New(ByVal caller As frmMain)
        ' This call is required by the designer.
        InitializeComponent()
        _caller = caller
    End Sub

    Private Sub DataSourceDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDataFile.Text = My.Settings.localDataDirectory
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "HappyFish data files (*.sdf)|*.sdf|All files (*.*)|*.*"
        ofd.FileName = txtDataFile.Text
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDataFile.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.localDataDirectory = txtDataFile.Text.Trim
        My.Settings.Save()
        _caller._exitRequestedByViaDataDialog = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DataSourceDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Exit and the window's close box both end the start.
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then
            _caller._exitRequestedByViaDataDialog = True
        End If
    End Sub

End Class
