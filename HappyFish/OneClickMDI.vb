' Framework independant one-click deployment support for MDI applications
' Application should be configured in manifest file that unique file path
' of application is used as channel name for communication with other instances
' of application using .NET Remoting
' - Backup the app.manifest file when generating a new one-click package
Imports System.Collections
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Remoting.Lifetime
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.IO

''' <summary>
''' One click deployment feature
''' </summary>
''' <remarks>
''' Visual Basic does not permit calling these routines from the
''' assembly startup class because Shared routines are invoked as
''' static class methods, which use the .beforefieldinit IL attribute
''' causing the compiler to (possibly) 'lazily' initialize the class
''' instance when another routine is called (other than the constructor).
''' </remarks>
Public Class OneClickMDI

    ''' <summary>
    ''' Channel name used by application.
    ''' </summary>
    ''' <remarks>
    ''' E.g. The channel name for the assembly 'C:\temp\spreadsheet.EXE' will be 'c:_temp_spreadsheet.exe'.
    ''' </remarks>
    Public Shared ReadOnly Property ChannelName() As String
        Get
            Dim moduleName As String = Application.ExecutablePath
            Return Path.GetFullPath(moduleName).ToLower().Replace("\", "_").Replace("/", "_")
        End Get
    End Property

    ''' <summary>
    ''' Gets the TCP/IP port number used by this application.
    ''' </summary>
    ''' <remarks>
    ''' Port number lies between 1024 and 32767.
    ''' </remarks>
    Public Shared ReadOnly Property Port() As Integer
        Get
            Return CInt(Math.Abs(ChannelName.GetHashCode() / 2) Mod (32767 - 1024) + 1024)
        End Get
    End Property

    ''' <summary>
    ''' Call this method from MyApplication.
    ''' Don't put this statement in MainForm.New() or MainForm.OnLoad() because
    ''' it will not be executed if you run your application from inside Visual
    ''' Studio on Windows Vista. Instead, put this method before starting 'Windows
    ''' Form Designer generated code' region in MainForm.
    ''' </summary>
    ''' <param name="mainForm">Main form of this application</param>
    ''' <returns>true if another instance of the application is already running.</returns>
    Public Shared Function Activate(ByVal mainForm As Form) As Boolean
        Return Activate(New ApplicationContext(mainForm), Nothing, Nothing)
    End Function

    ''' <summary>
    ''' Call this method from MyApplication.
    ''' Don't put this statement in MainForm.New() or MainForm.OnLoad() because
    ''' it will not be executed if you run your application from inside Visual
    ''' Studio on Windows Vista. Instead, put this method before starting 'Windows
    ''' Form Designer generated code' region in MainForm.
    ''' </summary>
    ''' <param name="mainForm">Main form of this application</param>
    ''' <param name="callback">Callback to be executed when new instance is started</param>
    ''' <param name="args">command line args</param>
    ''' <returns>true if another instance of the application is already running.</returns>
    Public Shared Function Activate(ByVal mainForm As Form, ByVal callback As OtherInstanceCallback, ByVal args As String()) As Boolean
        Return Activate(New ApplicationContext(mainForm), callback, args)
    End Function

    ''' <summary>
    ''' Call this method from MyApplication.
    ''' Don't put this statement in MainForm.New() or MainForm.OnLoad() because
    ''' it will not be executed if you run your application from inside Visual
    ''' Studio on Windows Vista. Instead, put this method before starting 'Windows
    ''' Form Designer generated code' region in MainForm.
    ''' </summary>
    ''' <param name="context">Context of the application</param>
    ''' <param name="callback">Callback to be executed when new instance is started</param>
    ''' <param name="args">command line args</param>
    ''' <returns>true if another instance of the application is already running.</returns>
    Public Shared Function Activate(ByVal context As ApplicationContext, ByVal callback As OtherInstanceCallback, ByVal args As String()) As Boolean
        ' check if we're the first instance
        Dim exeName As String = Process.GetCurrentProcess().MainModule.ModuleName
        Dim procs As Process() = Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(exeName))
        Dim remote As MainFormActivator
        ' Under Mono every program runs as mono, so GetProcessesByName does not list the other instance: it is known by its port.
        Dim other As Boolean = procs.Length > 1 OrElse PortInUse()
        If other Then
            ' activate the first instance
            Dim uri As String = String.Format("tcp://127.0.0.1:{0}/{1}", Port, ChannelName)
            remote = CType(RemotingServices.Connect(GetType(MainFormActivator), uri), MainFormActivator)
            remote.OnOtherInstance(args)
        Else
            ' register communication channel
            Dim channelProperties As IDictionary = New Hashtable()
            channelProperties("port") = Port
            channelProperties("bindTo") = "127.0.0.1"
            Dim serverProvider As New BinaryServerFormatterSinkProvider()
            serverProvider.TypeFilterLevel = TypeFilterLevel.Low
            ChannelServices.RegisterChannel(New TcpChannel(channelProperties, New BinaryClientFormatterSinkProvider(), serverProvider), False)
            RemotingServices.Marshal(New MainFormActivator(context, callback), ChannelName)
        End If
        Return other
    End Function

    ''' <summary>
    ''' True when something already listens on this application's port on 127.0.0.1.
    ''' </summary>
    Private Shared Function PortInUse() As Boolean
        Dim listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, Port)
        Try
            listener.Start()
            listener.Stop()
            Return False
        Catch ex As System.Net.Sockets.SocketException
            Return True
        End Try
    End Function

    ' channel object must be accessible after this method exits
    Public Class MainFormActivator
        Inherits MarshalByRefObject
        Private context As ApplicationContext
        Private callback As OtherInstanceCallback

        Public Sub New(ByVal context As ApplicationContext, ByVal callback As OtherInstanceCallback)
            Me.context = context
            Me.callback = callback
        End Sub

        ' channel object should last until the application exist
        Public Overloads Overrides Function InitializeLifetimeService() As Object
            Dim lease As ILease = CType(MyBase.InitializeLifetimeService(), ILease)
            lease.InitialLeaseTime = TimeSpan.Zero
            Return lease
        End Function

        ''' <summary>
        ''' Callback method
        ''' </summary>
        ''' <param name="args">additional command line args passed to this instance</param>
        Public Sub OnOtherInstance(ByVal args As String())
            If context.MainForm.InvokeRequired Then
                ' cross-thread method invocation
                Dim callback As New OtherInstanceCallback(AddressOf OnOtherInstance)
                context.MainForm.Invoke(callback, New Object() {args})
            Else
                ' execute callback and activate the application
                If Me.callback IsNot Nothing Then Me.callback(args)
                context.MainForm.Activate()
            End If
        End Sub

    End Class

End Class
