' SOAP client for a remote version-check service whose one operation, NeedUpdate, sends an
' application name, a series and four version numbers and receives a Boolean. NeedUpdate blocks
' and reads the answer from the first result slot. NeedUpdateAsync starts the same request and
' returns. The completion goes to OnNeedUpdateOperationCompleted, which wraps the raw results in
' NeedUpdateCompletedEventArgs for the NeedUpdateCompleted event. Url and UseDefaultCredentials
' share a flag that lets default credentials follow a localhost endpoint of port 1024 or above.
' They stay under automatic control only until a caller sets them.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace updates
    
    ''' <summary>
    ''' Requests are document/literal SOAP with wrapped parameters under the binding namespace given
    ''' here; transport and XML serialization belong to the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="hfcurrentversionSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class hfcurrentversion
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Built lazily on the first NeedUpdateAsync call and kept, so every asynchronous request
        ''' reuses one completion delegate.
        ''' </summary>
        Private NeedUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays false only while default credentials are on because the constructor found a local
        ''' endpoint; any caller assignment, or a non-local starting URL, sets it true for good.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed setter, so the settings value is subject to the
            ' credential rule.
            Me.Url = My.MySettings.Default.HappyFish_net_meldavo_hfcurrentversion
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The setter just marked this explicit, so the following line must run after it to
                ' reset the flag; otherwise a later remote URL would still carry default
                ' credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a remote starting endpoint, credentials are treated as chosen and Url
                ' changes never touch them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when leaving a local endpoint for a non-local one
                ' while still under automatic control. Example: from localhost port 5000 to a
                ' remote host clears them, and from localhost port 5000 to localhost port 6000
                ' keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Sets the base property directly so the explicit flag is not raised.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set by a caller, even to False, the Url setter no longer changes
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event NeedUpdateCompleted As NeedUpdateCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NeedUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NeedUpdate(ByVal Application As String, ByVal Series As String, ByVal requestingMajor As Integer, ByVal requestingMinor As Integer, ByVal requestingBuild As Integer, ByVal requestingRevision As Integer) As Boolean
            ' The four integers are sent as separate fields in the order major, minor, build,
            ' revision; the call blocks until the reply arrives or a fault is thrown.
            Dim results() As Object = Me.Invoke("NeedUpdate", New Object() {Application, Series, requestingMajor, requestingMinor, requestingBuild, requestingRevision})
            ' The reply carries one value, unboxed here as the Boolean answer; a non-Boolean value
            ' would make this conversion throw.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NeedUpdateAsync(ByVal Application As String, ByVal Series As String, ByVal requestingMajor As Integer, ByVal requestingMinor As Integer, ByVal requestingBuild As Integer, ByVal requestingRevision As Integer)
            ' Uses Nothing as user state, so concurrent calls from this overload cannot be
            ' distinguished in the completion handler.
            Me.NeedUpdateAsync(Application, Series, requestingMajor, requestingMinor, requestingBuild, requestingRevision, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NeedUpdateAsync(ByVal Application As String, ByVal Series As String, ByVal requestingMajor As Integer, ByVal requestingMinor As Integer, ByVal requestingBuild As Integer, ByVal requestingRevision As Integer, ByVal userState As Object)
            If (Me.NeedUpdateOperationCompleted Is Nothing) Then
                Me.NeedUpdateOperationCompleted = AddressOf Me.OnNeedUpdateOperationCompleted
            End If
            ' Returns at once; the shared callback runs when the request finishes, fails or is
            ' cancelled.
            Me.InvokeAsync("NeedUpdate", New Object() {Application, Series, requestingMajor, requestingMinor, requestingBuild, requestingRevision}, Me.NeedUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnNeedUpdateOperationCompleted(ByVal arg As Object)
            ' If nobody subscribes, the result and any error are silently discarded.
            If (Not (Me.NeedUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array is handed over unread; the Boolean is only extracted when a
                ' handler reads Result.
                RaiseEvent NeedUpdateCompleted(Me, New NeedUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the outstanding asynchronous request that was started with this same user
            ' state.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Checks host and port, not the file system: true only when the host is localhost in any
        ''' letter case and the port is 1024 or more, so a default http port of 80 gives false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws for relative or malformed strings, and that exception escapes the constructor
            ' or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub NeedUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As NeedUpdateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NeedUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values from the service; slot zero holds the Boolean answer.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' If the call failed or was cancelled, this throws instead of returning, so
                ' handlers should check Error or Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Converts only the first reply value; an empty array here would throw.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
