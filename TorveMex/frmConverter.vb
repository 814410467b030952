Imports System.ComponentModel

''' <summary>
''' HappyFish Data Converter SE: started by HappyFish with "install" (first run) or "about" (the About
''' box) after it closes itself, it imports the previous version's data and lists each step.
''' </summary>
Public Class frmConverter
    Inherits Form

    Private WithEvents lstProgress As New ListBox()
    Private WithEvents btnClose As New Button()
    Private WithEvents bgwConvert As New BackgroundWorker()

    Public Shared Sub Main(ByVal args() As String)
        If args.Length > 0 AndAlso (args(0) = "install" OrElse args(0) = "about") Then
            Application.EnableVisualStyles()
            Application.Run(New frmConverter())
        End If
    End Sub

    Public Sub New()
        Me.Text = "HappyFish Data Converter"
        Me.ClientSize = New Size(480, 260)
        lstProgress.Dock = DockStyle.Fill
        btnClose.Text = "Close"
        btnClose.Dock = DockStyle.Bottom
        btnClose.Enabled = False
        Me.Controls.Add(lstProgress)
        Me.Controls.Add(btnClose)
        bgwConvert.WorkerReportsProgress = True
    End Sub

    Private Sub frmConverter_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        bgwConvert.RunWorkerAsync()
    End Sub

    Private Sub bgwConvert_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwConvert.DoWork
        ' The previous version kept its database in "data\hf.db" beside the program; the current data
        ' file is the one HappyFish uses by default.
        Dim converter As New DataConverter()
        AddHandler converter.ShowProgress, Sub(p As ShowProgressArguments) bgwConvert.ReportProgress(0, p)
        converter.Convert(System.IO.Path.Combine(Application.StartupPath, "data", "hf.db"), _
            Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HappyFish Data\hf.sdf")
    End Sub

    Private Sub bgwConvert_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles bgwConvert.ProgressChanged
        Dim p As ShowProgressArguments = CType(e.UserState, ShowProgressArguments)
        lstProgress.Items.Add(p.Message)
        btnClose.Enabled = p.Complete
    End Sub

    Private Sub bgwConvert_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwConvert.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            lstProgress.Items.Add("The import stopped: " & e.Error.Message)
            btnClose.Enabled = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
