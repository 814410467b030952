' SOAP client for a remote error-report service with one operation, PostError, which sends a
' single message string. PostError blocks until the call finishes, while PostErrorAsync starts the
' call through the base class and returns at once. When the async call finishes,
' OnPostErrorOperationCompleted raises PostErrorCompleted. The endpoint comes from application
' settings when the object is built. Url and UseDefaultCredentials hide the base properties and
' share one flag, so default credentials are switched on automatically only for a localhost
' endpoint and are dropped again if the URL later leaves it, unless a caller chose them.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace hferror
    
    ''' <summary>
    ''' Each operation is sent as a document/literal SOAP request with wrapped parameters under the
    ''' binding namespace declared here; the base class handles transport and serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="hferrorreportSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class hferrorreport
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first asynchronous call and reused afterwards, so every PostErrorAsync
        ''' call shares one completion callback.
        ''' </summary>
        Private PostErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor enabled default credentials by itself for a local
        ''' endpoint; true once any caller sets UseDefaultCredentials or when the starting endpoint
        ''' is not local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter, so the endpoint read from settings passes
            ' through the credential rule below.
            Me.Url = My.MySettings.Default.HappyFish_net_meldavo_hferrorreport
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment runs the shadowed setter, which marks the choice explicit; the
                ' next line must come after it to clear that mark, or a later move to a remote URL
                ' would keep default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as explicit, so later Url changes never
                ' alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: built for localhost port 8080, credentials are on and not explicit;
                ' assigning a remote host turns them off, while assigning localhost port 9000
                ' leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false.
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
                ' Any caller assignment, even False, stops the Url setter from changing
                ' credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event PostErrorCompleted As PostErrorCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PostError", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PostError(ByVal ErrorMessage As String)
            ' Blocks until the service answers; the operation returns nothing, so the result array
            ' is discarded, and SOAP faults surface as exceptions.
            Me.Invoke("PostError", New Object() {ErrorMessage})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostErrorAsync(ByVal ErrorMessage As String)
            ' Passes Nothing as user state, so handlers cannot tell concurrent calls apart by it.
            Me.PostErrorAsync(ErrorMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostErrorAsync(ByVal ErrorMessage As String, ByVal userState As Object)
            If (Me.PostErrorOperationCompleted Is Nothing) Then
                Me.PostErrorOperationCompleted = AddressOf Me.OnPostErrorOperationCompleted
            End If
            ' Returns immediately; the base class calls the cached callback once the request
            ' completes, fails or is cancelled.
            Me.InvokeAsync("PostError", New Object() {ErrorMessage}, Me.PostErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostErrorOperationCompleted(ByVal arg As Object)
            ' With no subscribers the completion, including any error, is dropped.
            If (Not (Me.PostErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards only the error, the cancellation flag and the user state, since
                ' PostError returns no data.
                RaiseEvent PostErrorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call that was started with this same user state.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Despite its name this checks host and port, not the file system: it returns true only
        ''' for a host equal to localhost in any letter case on port 1024 or higher. For example,
        ''' localhost on port 8080 gives true, while plain http to localhost uses port 80 and gives
        ''' false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw, and that exception
            ' leaves the constructor or the Url setter.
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
    Public Delegate Sub PostErrorCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
