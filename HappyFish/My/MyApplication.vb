Namespace My

    ''' <summary>
    ''' The start: frmMain (the default instance, which the dialogs reach as frmMain) is the main
    ''' form. Only one HappyFish runs: a second start hands its argument (a one-click subscription
    ''' file) to the running one through OneClickMDI and ends.
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.HappyFish.frmMain
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim args(e.CommandLine.Count - 1) As String
            e.CommandLine.CopyTo(args, 0)
            If OneClickMDI.Activate(Global.HappyFish.frmMain, AddressOf OtherInstanceStarted, args) Then
                ' The running HappyFish has the arguments now.
                e.Cancel = True
            End If
        End Sub

        ''' <summary>
        ''' Runs in the first HappyFish, on its window's thread, when another start hands it its
        ''' arguments.
        ''' </summary>
        Private Sub OtherInstanceStarted(ByVal args() As String)
            If args IsNot Nothing AndAlso args.Length > 0 Then
                Global.HappyFish.frmMain.OneClickSubscribe(args(0))
            End If
        End Sub

    End Class

End Namespace
