Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
''' <summary>
'''   Encapsulates Network Monitoring Events and initiation
''' </summary>
Public Class NetworkMonitor
    Implements IDisposable

#Region " Enumerations/Event Delegates "
    ''' <summary>
    '''   Describes the possible network states
    ''' </summary>
    Enum NetworkConnectionStates
        None
        Connected
        Disconnected
    End Enum

    ''' <summary>
    '''   A class to provide custom arguments to the <see cref="NetworkConnectionEvent">network connection event</see>
    ''' </summary>
    Public Class NetworkEventArgs
        Inherits EventArgs

        ''' <summary>
        '''   The <see cref="System.Net.IPAddress">IP address</see> of the network adapter which changed
        ''' </summary>
        Public IPAddress As IPAddress
        ''' <summary>
        '''   The <see cref="NetworkConnectionStates">reason</see> for the event
        ''' </summary>
        Public EventReason As NetworkConnectionStates = NetworkConnectionStates.None

        Public Sub New()

        End Sub

        ''' <summary>
        '''   Instantiates the <see cref="NetworkEventArgs"/> object
        ''' </summary>
        ''' <param name="ipAdd"><see cref="IPAddress">IP address</see> of the network adaper</param>
        ''' <param name="reason"><see cref="NetworkConnectionStates">Network State</see> causing the event</param>
        Public Sub New(ByVal ipAdd As IPAddress, ByVal reason As NetworkConnectionStates)
            IPAddress = ipAdd
            EventReason = reason
        End Sub
    End Class

    Public Delegate Sub NetworkConnectionEventEventHandler(ByVal sender As Object, ByVal e As NetworkEventArgs)

#End Region

#Region " Events "

    ''' <summary>
    '''   Raised when the <see cref="NetworkConnectionStates">network state</see> changes
    ''' </summary>
    Public Event NetworkConnectionEvent As NetworkConnectionEventEventHandler

#End Region

#Region " Members "

    Private _isConnected As Boolean = False
    Private _monitoringThread As Thread
    Private _notifyOnConnectionChange As Boolean = False
    Private _pollInterval As Integer = 1
    Private _ipAddress As IPAddress

    Private _isMonitoring As Boolean = False

#End Region

#Region " Properties "
    ''' <summary>
    '''   Checks for current network connection
    ''' </summary>
    ''' <value>Reports connection state</value>
    ''' <returns>True if there is a connection, False if there is not</returns>
    Public ReadOnly Property IsConnected() As Boolean
        Get
            Try
                Dim strHostName As String = Dns.GetHostName()
                Dim IPHost As IPHostEntry = Dns.GetHostEntry(strHostName)
                For Each addr As IPAddress In IPHost.AddressList
                    If Not IPAddress.IsLoopback(addr) AndAlso Not addr.IsIPv6LinkLocal Then
                        _ipAddress = addr
                        Return True
                    End If
                Next
                _ipAddress = IPHost.AddressList(0)

                Return False

            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property


    ''' <summary>
    '''   Allows turning on or off the notification of network state changes
    ''' </summary>
    ''' <value><b>True</b> will turn on procesing of network event changes.  <b>False</b> will turn off processing.</value>
    ''' <remarks>Setting this property to <b>True</b> creates a new thread for events if none exists.  When set to <b>False</b>,
    ''' the monitoring thread stops after its current wait.</remarks>
    Public Property NotifyOnConnectionChange() As Boolean
        Get
            Return _notifyOnConnectionChange
        End Get
        Set(ByVal value As Boolean)
            _notifyOnConnectionChange = value
            If Not _isMonitoring AndAlso _notifyOnConnectionChange Then SpawnMonitoringThread()
        End Set
    End Property

    ''' <summary>
    '''   Sets the time, in seconds, to poll for network changes
    ''' </summary>
    ''' <value>The polling interval, by default set to 1 second.</value>
    ''' <returns>Value passed in or set to the property.</returns>
    ''' <remarks>Sets the time to wait, in seconds, between checking for
    ''' network status changes.</remarks>
    Public Property PollingInterval() As Integer
        Get
            Return _pollInterval
        End Get
        Set(ByVal value As Integer)
            _pollInterval = value
        End Set
    End Property

    ''' <summary>
    '''   <see cref="IPAddress">IP address</see> of the network adapter monitored
    ''' </summary>
    ''' <value>None.  The property is read-only</value>
    ''' <returns>The <b>IPAddress</b> of the current network adapter.</returns>
    ''' <remarks>This property is set when the IsConnected() property is called.</remarks>
    Public ReadOnly Property IPAddress() As IPAddress
        Get
            Return _ipAddress
        End Get
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    '''   Constructs an instance of the network monitor object and starts if requested
    ''' </summary>
    ''' <param name="DoMonitor">Specifies whether or not to immediately enable network monitoring. <b>True</b> enables, <b>False</b> disables</param>
    ''' <param name="PollingInterval">Time, in seconds, to poll for network changes.</param>
    Public Sub New(ByVal DoMonitor As Boolean, ByVal PollingInterval As Integer)

        _notifyOnConnectionChange = DoMonitor
        _pollInterval = PollingInterval

        If DoMonitor Then SpawnMonitoringThread()

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    '''   Creates the thread used to monitor network events
    ''' </summary>
    Private Sub SpawnMonitoringThread()
        If Not _isMonitoring Then
            _isMonitoring = True
            _monitoringThread = New Thread(AddressOf BeginMonitoring)
            _monitoringThread.Start()
        End If
    End Sub

    ''' <summary>
    '''   Waits predeterimined amount of time before checking network connectiong
    ''' </summary>
    Private Sub BeginMonitoring()
        Dim eState As NetworkConnectionStates

        _isMonitoring = True

        While _notifyOnConnectionChange
            If _isConnected <> IsConnected Then

                _isConnected = Not (_isConnected)

                If _isConnected Then
                    eState = NetworkConnectionStates.Connected
                Else
                    eState = NetworkConnectionStates.Disconnected
                End If

                ConnectionStateChanged(_ipAddress, eState)
            End If

            If _notifyOnConnectionChange Then Thread.Sleep(_pollInterval * 1000)
        End While

        _isMonitoring = False

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        NotifyOnConnectionChange = False

        While _isMonitoring
            Thread.Sleep(250)
        End While
    End Sub

    ''' <summary>
    '''   Raises the NetworkConnectionEvent
    ''' </summary>
    ''' <param name="adapterAddress">IP Address of network adapter generating the event</param>
    ''' <param name="reason">Reason for the network event</param>
    Private Sub ConnectionStateChanged(ByVal adapterAddress As IPAddress, ByVal reason As NetworkConnectionStates)

        If reason = NetworkConnectionStates.Disconnected Then
            ' We're offline
            _pollInterval = 7
        Else
            _pollInterval = 1
        End If

        Dim netEArgs = New NetworkEventArgs(_ipAddress, reason)
        RaiseEvent NetworkConnectionEvent(Me, netEArgs)
    End Sub
#End Region

End Class
