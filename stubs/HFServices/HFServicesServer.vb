' Stand-in for the maker's two SOAP web services that HappyFish calls through its generated proxies:
' hferrorreport.asmx (PostError(ErrorMessage): an error report) and hfcurrentversion.asmx
' (NeedUpdate(Application, Series, major, minor, build, revision) As Boolean: is a newer version out?).
' It listens on http://127.0.0.1:<port>/ and answers by SOAPAction, whatever the path.
' Start: HFServices.exe <port> <current version, e.g. 1.4.1.0> <folder for error reports>
Imports System.Threading

Public Class HFServicesServer

    Private Const TempUri As String = "http://tempuri.org/"
    Private Const SoapEnvelope As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly _listener As New HttpListener()
    Private ReadOnly _currentVersion As Version
    Private ReadOnly _reportFolder As String

    Public Shared Sub Main(ByVal args() As String)
        If args.Length < 3 Then
            Console.WriteLine("HFServices <port> <current version> <report folder>")
            Return
        End If
        Dim server As New HFServicesServer(CInt(args(0)), New Version(args(1)), args(2))
        server.Start()
        Console.WriteLine("HFServices on http://127.0.0.1:" & args(0) & "/ (current version " & args(1) & ", reports in " & args(2) & ")")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub New(ByVal port As Integer, ByVal currentVersion As Version, ByVal reportFolder As String)
        _listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        _currentVersion = currentVersion
        _reportFolder = reportFolder
    End Sub

    Public Sub Start()
        Directory.CreateDirectory(_reportFolder)
        _listener.Start()
        Dim t As New Thread(AddressOf Listen)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Close()
    End Sub

    Private Sub Listen()
        While _listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = _listener.GetContext()
            Catch ex As Exception
                Return ' closed by Stop
            End Try
            Answer(context)
        End While
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim request As New XmlDocument()
        ' This stub requires an XML body, so a GET, such as one asking for the service
        ' description, makes Load throw. An ASMX service answers such a GET with a page instead.
        request.Load(context.Request.InputStream)
        Dim ns As New XmlNamespaceManager(request.NameTable)
        ns.AddNamespace("t", TempUri)
        ' Only SOAP 1.1 is understood here, where the action arrives in the SOAPAction header. An
        ' ASMX service also takes SOAP 1.2 by default, which carries its action in the
        ' Content-Type.
        Dim action As String = context.Request.Headers("SOAPAction").Trim(""""c)

        Dim result As String
        Select Case action
            Case TempUri & "PostError"
                Dim report As String = request.SelectSingleNode("//t:PostError/t:ErrorMessage", ns).InnerText
                File.WriteAllText(Path.Combine(_reportFolder, "report-" & DateTime.Now.ToString("yyyyMMdd-HHmmss") & "-" & Guid.NewGuid().ToString("N") & ".txt"), report)
                result = "<PostErrorResponse xmlns=""" & TempUri & """ />"
                Console.WriteLine("PostError: report stored in " & _reportFolder)
            Case TempUri & "NeedUpdate"
                Dim part As Func(Of String, Integer) = Function(name) CInt(request.SelectSingleNode("//t:NeedUpdate/t:" & name, ns).InnerText)
                Dim sent As New Version(part("requestingMajor"), part("requestingMinor"), part("requestingBuild"), part("requestingRevision"))
                Console.WriteLine("NeedUpdate: " & sent.ToString() & " sent, " & (sent < _currentVersion).ToString())
                result = "<NeedUpdateResponse xmlns=""" & TempUri & """><NeedUpdateResult>" & (sent < _currentVersion).ToString().ToLower() & "</NeedUpdateResult></NeedUpdateResponse>"
            Case Else
                context.Response.StatusCode = 500
                result = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>Unknown SOAPAction " & System.Security.SecurityElement.Escape(action) & "</faultstring></soap:Fault>"
        End Select

        Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SoapEnvelope & """><soap:Body>" & result & "</soap:Body></soap:Envelope>")
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub

End Class
