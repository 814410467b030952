Imports System.Configuration
Imports System.Linq
Imports System.Net
Imports System.Reflection
Imports HFServices

''' <summary>
''' The update check and the error report of the program against the stand-in web services, started
''' here on a free port of 127.0.0.1.
''' </summary>
Public Class ServicesTests

    ''' <summary>
    ''' Binding port 0 lets the system choose an unused loopback port. The listener is stopped at
    ''' once so the server started with that port number can bind it.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function

    ''' <summary>Points the program's two web-service URL settings at the stand-in.</summary>
    Private Shared Sub UseServer(ByVal port As Integer)
        ' The settings object is reached by reflection through its shared Default property. The
        ' two keys are set to the local server's .asmx paths: one is the URL the update check
        ' calls, the other the URL the error report calls.
        Dim settings As ApplicationSettingsBase = GetType(HappyFish.frmMain).Assembly.GetType("HappyFish.My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings("HappyFish_net_meldavo_hfcurrentversion") = "http://127.0.0.1:" & port & "/webservices/hfcurrentversion.asmx"
        settings("HappyFish_net_meldavo_hferrorreport") = "http://127.0.0.1:" & port & "/webservices/hferrorreport.asmx"
    End Sub

    ''' <summary>Closes the modal message boxes that the code under test shows, adding their captions to shown.</summary>
    Friend Shared Function StartClosingMessageBoxes(Optional ByVal shown As List(Of String) = Nothing) As Timer
        ' The timer ticks on the UI thread's message loop, which a modal form keeps pumping. Every
        ' 100 ms it closes each open Form whose Modal is true and records its caption, so the test
        ' can continue past each box.
        Dim closer As New Timer()
        closer.Interval = 100
        AddHandler closer.Tick, Sub()
                                    ' ToList copies the list first, because closing a form removes
                                    ' it from OpenForms while the loop is still enumerating it.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                        If shown IsNot Nothing Then shown.Add(f.Text)
                                        f.Close()
                                    Next
                                End Sub
        closer.Start()
        Return closer
    End Function

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub UpdateCheck_ShowsTheUpdateIconOnlyWhenTheServerHasANewerVersion(ByVal serverHasNewer As Boolean)
        ' The version the program sends is My.Application.Info.Version.
        Dim own As Version = If(Assembly.GetEntryAssembly(), GetType(HappyFish.frmMain).Assembly).GetName().Version
        Dim port As Integer = FreePort()
        Dim server As New HFServicesServer(port, If(serverHasNewer, New Version(own.Major, own.Minor, own.Build, own.Revision + 1), own), Path.GetTempPath())
        server.Start()
        Try
            UseServer(port)
            Using main As New HappyFish.frmMain()
                Dim shown As New List(Of String)
                Dim closer As Timer = StartClosingMessageBoxes(shown)
                ' The update menu item is a non-public instance property of frmMain, so it is read
                ' by reflection. The assert that follows relies on the check and its box having
                ' finished by the time PerformClick returns.
                CType(GetType(HappyFish.frmMain).GetProperty("mnuHelp_Updates", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), ToolStripMenuItem).PerformClick()
                closer.Stop()
                ' A server not reached shows no box.
                Assert.Equal({If(serverHasNewer, "Newer version available...", "You are up to date...")}, shown.ToArray())
                ' The assert expects the tray icon's Icon to be set in the newer case and left
                ' Nothing otherwise. The icon is hidden afterwards so it does not stay in the tray
                ' after the test.
                Dim niUpdate As NotifyIcon = GetType(HappyFish.frmMain).GetField("_niUpdate", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main)
                Assert.Equal(serverHasNewer, niUpdate.Icon IsNot Nothing)
                niUpdate.Visible = False
            End Using
        Finally
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ErrorReport_SentThroughErrorReportSender_LandsInTheServersFolder()
        ' A new GUID-named folder ensures that the one file found in it afterwards can only be the
        ' report this test sent. Finally deletes the folder together with its contents.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim port As Integer = FreePort()
        Dim server As New HFServicesServer(port, New Version(1, 0, 0, 0), folder)
        server.Start()
        Try
            UseServer(port)
            ' The sender is built with the full exception text, but the report box is then
            ' overwritten with the message alone. The two asserts show that the saved report is
            ' the edited box text, not the constructor's argument.
            Using sender As New HappyFish.ErrorReportSender(New InvalidOperationException("The fish tank is empty").ToString())
                sender.Show()
                sender.Controls.Find("txtErrorReport", True)(0).Text = "The fish tank is empty"
                Dim closer As Timer = StartClosingMessageBoxes()
                CType(sender.Controls.Find("btnSend", True)(0), Button).PerformClick()
                closer.Stop()
            End Using
            ' Single fails the test if the server wrote no file or more than one.
            Dim report As String = Directory.GetFiles(folder).Single()
            Assert.Contains("The fish tank is empty", File.ReadAllText(report))
            Assert.DoesNotContain("InvalidOperationException", File.ReadAllText(report))
        Finally
            server.Stop()
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
