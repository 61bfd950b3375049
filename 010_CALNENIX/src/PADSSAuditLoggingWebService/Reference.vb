' Defines a SOAP client for an audit-logging web service with three operations: recording an
' enterprise event, recording a web event, and a ping, each returning a Boolean. Each operation
' can be called three ways: blocking through Invoke, as a Begin/End pair, or through an Async
' method whose completion is routed through a cached SendOrPostCallback into a typed Completed
' event. The three event-argument classes carry the raw result array and expose it as a Boolean
' Result. The client shares one piece of state between Url and UseDefaultCredentials, so that a
' localhost endpoint gets default credentials unless the caller has chosen otherwise.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PADSSAuditLoggingWebService
    
    ''' <summary>
    ''' The SOAP binding name and namespace in this attribute must match the service description, or
    ''' requests will not be recognised by the server.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PADSSAuditLoggingSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class PADSSAuditLogging
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for LogEnterpriseEventAsync, created on first use and then reused
        ''' for every later call.
        ''' </summary>
        Private LogEnterpriseEventOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogWebEventOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by the caller (true) or only switched
        ''' on automatically for a localhost URL (false); the Url setter clears credentials only in
        ''' the second case.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings, so changing the target server needs no
        ''' code change.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.CALNENIX_Shared_PADSSAuditLoggingWebService_PADSSAuditLogging
            ' For a localhost endpoint, default credentials are turned on through the shadowed
            ' property, which sets the flag to true; the flag is then reset to false so the choice
            ' counts as automatic, and this order must be kept.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-localhost endpoint marks credentials as explicitly decided, so a later Url
                ' change never clears them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing endpoints can undo the automatic credential choice
        ''' made in the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three hold: the current URL is localhost,
                ' the caller never set UseDefaultCredentials, and the new URL is not localhost;
                ' for example, moving from localhost on port 8080 to a remote host turns them off.
                ' The check uses MyBase so the flag stays false.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even of false, marks the choice as explicit and
        ''' protects it from the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only for calls started through the matching Async method;
        ''' Begin/End calls do not use it.
        ''' </summary>
        Public Event LogEnterpriseEventCompleted As LogEnterpriseEventCompletedEventHandler
        
        Public Event LogWebEventCompleted As LogWebEventCompletedEventHandler
        
        Public Event PingCompleted As PingCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and document/literal wrapped style define the request element; parameter
        ''' names and order must match the service's message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LogEnterpriseEvent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogEnterpriseEvent(ByVal UserID As String, ByVal WorkstationDetails As String, ByVal DatabaseName As String, ByVal EventTypeCode As String, ByVal EventIdentifierCode As String, ByVal EventDetails As String, ByVal SourceDatetime As Date) As Boolean
            ' Invoke serialises the argument array in this order, posts it to Url and blocks until
            ' the reply arrives; a SOAP fault arrives as an exception rather than as False.
            Dim results() As Object = Me.Invoke("LogEnterpriseEvent", New Object() {UserID, WorkstationDetails, DatabaseName, EventTypeCode, EventIdentifierCode, EventDetails, SourceDatetime})
            ' The first element of the result array holds the operation's return value.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking; the returned IAsyncResult must be passed to
        ''' EndLogEnterpriseEvent to get the result or any exception.
        ''' </summary>
        Public Function BeginLogEnterpriseEvent(ByVal UserID As String, ByVal WorkstationDetails As String, ByVal DatabaseName As String, ByVal EventTypeCode As String, ByVal EventIdentifierCode As String, ByVal EventDetails As String, ByVal SourceDatetime As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogEnterpriseEvent", New Object() {UserID, WorkstationDetails, DatabaseName, EventTypeCode, EventIdentifierCode, EventDetails, SourceDatetime}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginLogEnterpriseEvent finishes, and rethrows any
        ''' failure from it.
        ''' </summary>
        Public Function EndLogEnterpriseEvent(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub LogEnterpriseEventAsync(ByVal UserID As String, ByVal WorkstationDetails As String, ByVal DatabaseName As String, ByVal EventTypeCode As String, ByVal EventIdentifierCode As String, ByVal EventDetails As String, ByVal SourceDatetime As Date)
            Me.LogEnterpriseEventAsync(UserID, WorkstationDetails, DatabaseName, EventTypeCode, EventIdentifierCode, EventDetails, SourceDatetime, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call in the Completed event and lets CancelAsync target it; a
        ''' null userState gives no handle for cancelling the call.
        ''' </summary>
        Public Overloads Sub LogEnterpriseEventAsync(ByVal UserID As String, ByVal WorkstationDetails As String, ByVal DatabaseName As String, ByVal EventTypeCode As String, ByVal EventIdentifierCode As String, ByVal EventDetails As String, ByVal SourceDatetime As Date, ByVal userState As Object)
            If (Me.LogEnterpriseEventOperationCompleted Is Nothing) Then
                Me.LogEnterpriseEventOperationCompleted = AddressOf Me.OnLogEnterpriseEventOperationCompleted
            End If
            ' InvokeAsync returns at once and later calls the cached delegate, through the
            ' synchronization context captured here, with an InvokeCompletedEventArgs.
            Me.InvokeAsync("LogEnterpriseEvent", New Object() {UserID, WorkstationDetails, DatabaseName, EventTypeCode, EventIdentifierCode, EventDetails, SourceDatetime}, Me.LogEnterpriseEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogEnterpriseEventOperationCompleted(ByVal arg As Object)
            ' LogEnterpriseEventCompletedEvent is the hidden field behind the event; when no
            ' handler is attached, the cast and the allocation are skipped.
            If (Not (Me.LogEnterpriseEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results, error, cancel flag and userState on unchanged; reading
                ' Result later rethrows the error.
                RaiseEvent LogEnterpriseEventCompleted(Me, New LogEnterpriseEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same call pattern as LogEnterpriseEvent, but the eleven arguments, including an Integer
        ''' and a Boolean, make up the web-event message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LogWebEvent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogWebEvent(ByVal Guid As String, ByVal TypeKey As String, ByVal ConfigId As String, ByVal UserId As String, ByVal UserName As String, ByVal PortalId As Integer, ByVal PortalName As String, ByVal SourceCreateDate As Date, ByVal ServerName As String, ByVal Properties As String, ByVal NotificationPending As Boolean) As Boolean
            ' Argument order must follow the declared parameters, because the array is matched to
            ' message parts by position.
            Dim results() As Object = Me.Invoke("LogWebEvent", New Object() {Guid, TypeKey, ConfigId, UserId, UserName, PortalId, PortalName, SourceCreateDate, ServerName, Properties, NotificationPending})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginLogWebEvent(ByVal Guid As String, ByVal TypeKey As String, ByVal ConfigId As String, ByVal UserId As String, ByVal UserName As String, ByVal PortalId As Integer, ByVal PortalName As String, ByVal SourceCreateDate As Date, ByVal ServerName As String, ByVal Properties As String, ByVal NotificationPending As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogWebEvent", New Object() {Guid, TypeKey, ConfigId, UserId, UserName, PortalId, PortalName, SourceCreateDate, ServerName, Properties, NotificationPending}, callback, asyncState)
        End Function
        
        Public Function EndLogWebEvent(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub LogWebEventAsync(ByVal Guid As String, ByVal TypeKey As String, ByVal ConfigId As String, ByVal UserId As String, ByVal UserName As String, ByVal PortalId As Integer, ByVal PortalName As String, ByVal SourceCreateDate As Date, ByVal ServerName As String, ByVal Properties As String, ByVal NotificationPending As Boolean)
            Me.LogWebEventAsync(Guid, TypeKey, ConfigId, UserId, UserName, PortalId, PortalName, SourceCreateDate, ServerName, Properties, NotificationPending, Nothing)
        End Sub
        
        Public Overloads Sub LogWebEventAsync(ByVal Guid As String, ByVal TypeKey As String, ByVal ConfigId As String, ByVal UserId As String, ByVal UserName As String, ByVal PortalId As Integer, ByVal PortalName As String, ByVal SourceCreateDate As Date, ByVal ServerName As String, ByVal Properties As String, ByVal NotificationPending As Boolean, ByVal userState As Object)
            If (Me.LogWebEventOperationCompleted Is Nothing) Then
                Me.LogWebEventOperationCompleted = AddressOf Me.OnLogWebEventOperationCompleted
            End If
            Me.InvokeAsync("LogWebEvent", New Object() {Guid, TypeKey, ConfigId, UserId, UserName, PortalId, PortalName, SourceCreateDate, ServerName, Properties, NotificationPending}, Me.LogWebEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogWebEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogWebEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LogWebEventCompleted(Me, New LogWebEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ping", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Ping() As Boolean
            ' An array declared with upper bound -1 has zero elements, which sends a request with
            ' no parameters.
            Dim results() As Object = Me.Invoke("Ping", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Follows the same Begin/End pairing as the other operations, with an empty argument
        ''' array.
        ''' </summary>
        Public Function BeginPing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Ping", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndPing(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub PingAsync()
            Me.PingAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate lazily in the same way as the two logging operations.
        ''' </summary>
        Public Overloads Sub PingAsync(ByVal userState As Object)
            If (Me.PingOperationCompleted Is Nothing) Then
                Me.PingOperationCompleted = AddressOf Me.OnPingOperationCompleted
            End If
            Me.InvokeAsync("Ping", New Object(-1) {}, Me.PingOperationCompleted, userState)
        End Sub
        
        Private Sub OnPingOperationCompleted(ByVal arg As Object)
            If (Not (Me.PingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PingCompleted(Me, New PingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending Async call started with the same userState; calls made through
        ''' Invoke or Begin/End are not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only for host "localhost" in any letter case with a port of 1024 or above:
        ''' port 8080 gives true, the default HTTP port 80 gives false, and any other host gives
        ''' false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null or empty URL counts as not local, so it never triggers the credential logic.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw, and that exception
            ' passes on to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Completion data for LogEnterpriseEventAsync, handed to LogEnterpriseEventCompleted handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogEnterpriseEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the SOAP call; element 0 is the Boolean return value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws if the call failed or was cancelled, so reading Result after an error
                ' never returns a meaningless value; check Error or Cancelled first to avoid the
                ' exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for LogWebEventAsync, built the same way, with Result guarded by the same
    ''' error and cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogWebEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for PingAsync; Result gives the service's Boolean reply, and it throws if
    ''' the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
End Namespace
