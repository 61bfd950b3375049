' Start reads the port first and then applies --vendor, --role and --grant. Options are read in
' pairs, so each option must be followed by its value. A background thread accepts requests and
' hands each one to the thread pool. Answer collects the operation's child elements into SoapArgs
' and runs the matching service under one lock, so the shared dictionaries serve one request at a
' time. It wraps the result in OperationResponse/OperationResult elements, or sends a SOAP fault
' with status 500 when anything throws.
Imports System.Net
Imports System.Xml
Imports System.Xml.Linq

' Stand-in for the SSO (http://TIMSSSSO/webservice), IMS (http://TIMSSSSO/imswebservice/) and
' PADSS audit-logging (http://tempuri.org/) SOAP 1.1 web services. One HttpListener on 127.0.0.1
' answers the document/literal wrapped operations the project's proxies call; the service is
' chosen by the namespace of the request's body element, so every path of the port works.
Public Class SoapServer

    Private Shared ReadOnly SoapNs As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly _Listener As New HttpListener
    Private ReadOnly _Lock As New Object

    Public ReadOnly Property BaseUrl As String
    Public ReadOnly Property Sso As New SsoService
    Public ReadOnly Property Ims As ImsService
    Public ReadOnly Property AuditLog As New AuditLoggingService

    Private Sub New(ByVal port As Integer)
        BaseUrl = "http://127.0.0.1:" & port & "/"
        Ims = New ImsService(Sso)
        _Listener.Prefixes.Add(BaseUrl)
    End Sub

    ''' <summary>
    ''' Parses the command-line options, starts listening and returns the running server.
    ''' </summary>
    Public Shared Function Start(ByVal args As String()) As SoapServer
        Dim port As Integer = 8089
        For i As Integer = 0 To args.Length - 2 Step 2
            If args(i) = "--port" Then port = Integer.Parse(args(i + 1))
        Next
        Dim server As New SoapServer(port)
        For i As Integer = 0 To args.Length - 2 Step 2
            Dim value As String = args(i + 1)
            Select Case args(i)
                Case "--vendor"
                    server.Sso.Vendors(value.Substring(0, value.IndexOf(":"c))) = value.Substring(value.IndexOf(":"c) + 1)
                Case "--role"
                    server.Ims.Roles(value.Substring(0, value.IndexOf("="c))) = value.Substring(value.IndexOf("="c) + 1)
                Case "--grant"
                    server.Ims.Grant(value.Substring(0, value.LastIndexOf("="c)), value.Substring(value.LastIndexOf("="c) + 1))
            End Select
        Next
        server._Listener.Start()
        Dim t As New Threading.Thread(AddressOf server.Listen) With {.IsBackground = True}
        t.Start()
        Return server
    End Function

    Public Sub [Stop]()
        _Listener.Close()
    End Sub

    Private Sub Listen()
        While _Listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = _Listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Threading.ThreadPool.QueueUserWorkItem(Sub() Answer(context))
        End While
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim status As Integer = 200
        Dim body As XElement
        Try
            Dim request As XDocument
            Using reader As New IO.StreamReader(context.Request.InputStream)
                request = XDocument.Parse(reader.ReadToEnd())
            End Using
            Dim operation As XElement = request.Root.Element(SoapNs + "Body").Elements().First()
            Dim ns As XNamespace = operation.Name.Namespace
            Dim args As New SoapArgs
            For Each arg As XElement In operation.Elements()
                args(arg.Name.LocalName) = arg.Value
            Next
            Dim result As Object
            SyncLock _Lock
                Select Case ns.NamespaceName
                    Case SsoService.Ns.NamespaceName : result = Sso.Invoke(operation.Name.LocalName, args)
                    Case ImsService.Ns.NamespaceName : result = Ims.Invoke(operation.Name.LocalName, args)
                    Case AuditLoggingService.Ns.NamespaceName : result = AuditLog.Invoke(operation.Name.LocalName, args)
                    Case Else : Throw New NotSupportedException("Unknown service namespace " & ns.NamespaceName)
                End Select
            End SyncLock
            body = New XElement(ns + (operation.Name.LocalName & "Response"), New XElement(ns + (operation.Name.LocalName & "Result"), result))
        Catch ex As Exception
            status = 500
            body = New XElement(SoapNs + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
        End Try
        Dim envelope As New XElement(SoapNs + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", SoapNs.NamespaceName), New XElement(SoapNs + "Body", body))
        Dim bytes As Byte() = New Text.UTF8Encoding(False).GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    ''' <summary>
    ''' An Errors element holding one string per message, or Nothing (no element) when there is none.
    ''' </summary>
    Friend Shared Function Errors(ByVal ns As XNamespace, ByVal messages As List(Of String)) As XElement
        If messages.Count = 0 Then Return Nothing
        Return New XElement(ns + "Errors", messages.Select(Function(m) New XElement(ns + "string", m)))
    End Function

End Class

''' <summary>
''' A request's elements by name. The proxies leave out the element of a Nothing argument, so a
''' missing name reads as Nothing.
''' </summary>
Public Class SoapArgs
    Inherits Dictionary(Of String, String)

    Default Public Shadows Property Item(ByVal name As String) As String
        Get
            Dim value As String = Nothing
            TryGetValue(name, value)
            Return value
        End Get
        Set(ByVal value As String)
            MyBase.Item(name) = value
        End Set
    End Property
End Class
