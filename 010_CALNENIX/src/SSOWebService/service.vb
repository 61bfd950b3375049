Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SSOWebService
    
    ''' <summary>
    ''' The binding name and namespace on WebServiceBindingAttribute, and the namespaces repeated on
    ''' every operation attribute below, describe the contract the server expects, so they change
    ''' only together with the server. DebuggerStepThrough makes the debugger step over these
    ''' members instead of into them. DesignerCategory("code") keeps the designer from opening this
    ''' component subclass as a design surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="serviceSoap", [Namespace]:="http://TIMSSSSO/webservice")>  _
    Public Class service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached SendOrPostCallback per operation. Each is created on the first XxxAsync call
        ''' for that operation and reused afterwards. InvokeAsync calls it when the request ends,
        ''' and it forwards to the matching OnXxxOperationCompleted method. A field stays Nothing
        ''' until its operation is first started with XxxAsync.
        ''' </summary>
        Private SSOCustomerTokenIsValidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CALNENIXCustomerIdentifierGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CALNENIXCustomerIdentifierSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VendorSSOCustomerIdentifierGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VendorSSOCustomerIdentifierSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerLogoutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VendorTokenEncryptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerTokenDecryptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AuthorizeAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerGetByEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerGetByUsernameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerGetByCustomerTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerRegisterWithRandomPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerRegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerRegisterLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdateUserNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdateEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdatePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerAuthenticateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSODeleteDuplicateCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSODeleteAnonymizedCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerDoesVendorCustomerExistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerAuthenticateAndGetIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerAuthenticateAndGetCustomerInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerAuthenticateAndGetVendorCustomerIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdateEmailByCalnenixIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdateEmailByUserNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdateUserNameByCalnenixIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdatePasswordByCalnenixIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerUpdatePasswordByUserNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOSendPasswordResetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOSendPasswordResetByUserNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOEnableDisableCustomerAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SSOCustomerPasswordIsStrongOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local URL. It is false only after the constructor switched
        ''' default credentials on for a local URL. The Url setter reads it to decide whether it may
        ''' switch them back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the application settings entry, then picks the credential mode
        ''' from that URL alone; no request is sent while constructing.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not the base property
            ' directly. The credential reset in that setter depends on the previous base URL,
            ' which the constructor has not set.
            Me.Url = My.MySettings.Default.CALNENIX_Shared_SSOWebService_service
            ' Worked example: a settings URL with host localhost and port 8080 gives true, so
            ' default credentials are switched on and the flag stays false, which leaves the Url
            ' setter free to undo this later. Host localhost with no explicit port on http reports
            ' port 80 and takes the Else branch, as does any other host.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The order matters: the shadowed UseDefaultCredentials setter on the line above
                ' has just set the flag to true, and this line puts it back to false so the
                ' automatic choice is not treated as the caller's.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint marks the credential choice as already made, so later Url
                ' assignments never touch UseDefaultCredentials; it keeps the base class value
                ' unless a caller sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url, so the credential bookkeeping runs only when
        ''' the object is used through a variable of this class; assigning Url through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference goes straight to the base setter
        ''' and skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold for a reset: the old URL is local, nobody set
                ' UseDefaultCredentials explicitly, and the new URL is not. Example: constructed
                ' with host localhost on port 8080 (default credentials on, flag false), then Url
                ' set to another host turns default credentials off; moving to localhost port 9000
                ' instead changes nothing. AndAlso short-circuits, so the new value is parsed only
                ' when the first two tests pass, and a malformed value then throws before
                ' MyBase.Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays false; going through
                    ' Me.UseDefaultCredentials would mark the change as the caller's own choice
                    ' and block later resets.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the credential decision because that decision compares the old base
                ' value with the incoming one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a choice was made; as with Url, this
        ''' happens only through a reference typed as this class.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Nothing but the constructor clears this flag. Any explicit assignment, even of
                ' the current value, therefore stops the Url setter from ever changing credentials
                ' for the rest of the object's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One event per operation, raised by the OnXxxOperationCompleted methods below after an
        ''' XxxAsync call finishes. Visual Basic keeps each event's handler list in a hidden
        ''' XxxCompletedEvent field, and those methods test that field for Nothing before raising.
        ''' </summary>
        Public Event SSOCustomerTokenIsValidCompleted As SSOCustomerTokenIsValidCompletedEventHandler
        
        Public Event CALNENIXCustomerIdentifierGetCompleted As CALNENIXCustomerIdentifierGetCompletedEventHandler
        
        Public Event CALNENIXCustomerIdentifierSetCompleted As CALNENIXCustomerIdentifierSetCompletedEventHandler
        
        Public Event VendorSSOCustomerIdentifierGetCompleted As VendorSSOCustomerIdentifierGetCompletedEventHandler
        
        Public Event VendorSSOCustomerIdentifierSetCompleted As VendorSSOCustomerIdentifierSetCompletedEventHandler
        
        Public Event SSOCustomerLogoutCompleted As SSOCustomerLogoutCompletedEventHandler
        
        Public Event VendorTokenEncryptCompleted As VendorTokenEncryptCompletedEventHandler
        
        Public Event CustomerTokenDecryptCompleted As CustomerTokenDecryptCompletedEventHandler
        
        Public Event AuthorizeAccessCompleted As AuthorizeAccessCompletedEventHandler
        
        Public Event SSOCustomerGetCompleted As SSOCustomerGetCompletedEventHandler
        
        Public Event SSOCustomerGetByEmailCompleted As SSOCustomerGetByEmailCompletedEventHandler
        
        Public Event SSOCustomerGetByUsernameCompleted As SSOCustomerGetByUsernameCompletedEventHandler
        
        Public Event SSOCustomerGetByCustomerTokenCompleted As SSOCustomerGetByCustomerTokenCompletedEventHandler
        
        Public Event SSOCustomerRegisterWithRandomPasswordCompleted As SSOCustomerRegisterWithRandomPasswordCompletedEventHandler
        
        Public Event SSOCustomerRegisterCompleted As SSOCustomerRegisterCompletedEventHandler
        
        Public Event SSOCustomerRegisterLoginCompleted As SSOCustomerRegisterLoginCompletedEventHandler
        
        Public Event SSOCustomerUpdateUserNameCompleted As SSOCustomerUpdateUserNameCompletedEventHandler
        
        Public Event SSOCustomerUpdateEmailCompleted As SSOCustomerUpdateEmailCompletedEventHandler
        
        Public Event SSOCustomerUpdatePasswordCompleted As SSOCustomerUpdatePasswordCompletedEventHandler
        
        Public Event SSOCustomerAuthenticateCompleted As SSOCustomerAuthenticateCompletedEventHandler
        
        Public Event SSODeleteDuplicateCustomerCompleted As SSODeleteDuplicateCustomerCompletedEventHandler
        
        Public Event SSODeleteAnonymizedCustomerCompleted As SSODeleteAnonymizedCustomerCompletedEventHandler
        
        Public Event SSOCustomerDoesVendorCustomerExistCompleted As SSOCustomerDoesVendorCustomerExistCompletedEventHandler
        
        Public Event CustomerAuthenticateAndGetIdCompleted As CustomerAuthenticateAndGetIdCompletedEventHandler
        
        ''' <summary>
        ''' CustomerAuthenticateAndGetCustomerInfo and CustomerAuthenticateAndGetVendorCustomerId
        ''' both end in CustomerAuthenticateAndGetCustomerIdResult but report through separate
        ''' events, so a handler on one never sees the other's completions.
        ''' </summary>
        Public Event CustomerAuthenticateAndGetCustomerInfoCompleted As CustomerAuthenticateAndGetCustomerInfoCompletedEventHandler
        
        Public Event CustomerAuthenticateAndGetVendorCustomerIdCompleted As CustomerAuthenticateAndGetVendorCustomerIdCompletedEventHandler
        
        Public Event SSOCustomerUpdateEmailByCalnenixIDCompleted As SSOCustomerUpdateEmailByCalnenixIDCompletedEventHandler
        
        Public Event SSOCustomerUpdateEmailByUserNameCompleted As SSOCustomerUpdateEmailByUserNameCompletedEventHandler
        
        Public Event SSOCustomerUpdateUserNameByCalnenixIDCompleted As SSOCustomerUpdateUserNameByCalnenixIDCompletedEventHandler
        
        Public Event SSOCustomerUpdatePasswordByCalnenixIDCompleted As SSOCustomerUpdatePasswordByCalnenixIDCompletedEventHandler
        
        Public Event SSOCustomerUpdatePasswordByUserNameCompleted As SSOCustomerUpdatePasswordByUserNameCompletedEventHandler
        
        ''' <summary>
        ''' SSOSendPasswordResetCompleted and SSOSendPasswordResetByUserNameCompleted are the only
        ''' events whose operations return a plain Boolean; SSOCustomerPasswordIsStrongCompleted is
        ''' the only one whose operation returns a String.
        ''' </summary>
        Public Event SSOSendPasswordResetCompleted As SSOSendPasswordResetCompletedEventHandler
        
        Public Event SSOSendPasswordResetByUserNameCompleted As SSOSendPasswordResetByUserNameCompletedEventHandler
        
        Public Event SSOEnableDisableCustomerAccountCompleted As SSOEnableDisableCustomerAccountCompletedEventHandler
        
        Public Event SSOCustomerPasswordIsStrongCompleted As SSOCustomerPasswordIsStrongCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call: the three strings become child elements of a wrapper element named
        ''' SSOCustomerTokenIsValid, posted with this attribute's SOAPAction, and the thread waits
        ''' for the reply. A SOAP fault from the server is thrown as a SoapException and a transport
        ''' failure as a WebException. Parameter names are the element names on the wire, so
        ''' renaming a parameter changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerTokenIsValid", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerTokenIsValid(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String) As SSOCustomerTokenIsValidResult
            ' The array order must follow the declared parameter order, because the base class
            ' pairs the values with the attributed method's parameters by position, not by name.
            Dim results() As Object = Me.Invoke("SSOCustomerTokenIsValid", New Object() {vendorUsername, vendorPassword, customerToken})
            ' results(0) holds the deserialized return value. If the reply had no return element,
            ' it is Nothing, and CType passes that through instead of throwing.
            Return CType(results(0),SSOCustomerTokenIsValidResult)
        End Function
        
        ''' <summary>
        ''' Starts the same request and returns at once. callback runs when the reply arrives, and
        ''' asyncState comes back as IAsyncResult.AsyncState; SSOCustomerTokenIsValidCompleted is
        ''' not raised on this path.
        ''' </summary>
        Public Function BeginSSOCustomerTokenIsValid(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerTokenIsValid", New Object() {vendorUsername, vendorPassword, customerToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginSSOCustomerTokenIsValid. EndInvoke waits if the call is
        ''' still running and rethrows any SOAP fault or network error here rather than in the
        ''' callback.
        ''' </summary>
        Public Function EndSSOCustomerTokenIsValid(ByVal asyncResult As System.IAsyncResult) As SSOCustomerTokenIsValidResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerTokenIsValidResult)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerTokenIsValidAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String)
            Me.SSOCustomerTokenIsValidAsync(vendorUsername, vendorPassword, customerToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based path: the result comes back through SSOCustomerTokenIsValidCompleted instead
        ''' of a return value. userState is the key that CancelAsync uses to find this call, and it
        ''' is handed back unchanged to the handler.
        ''' </summary>
        Public Overloads Sub SSOCustomerTokenIsValidAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and kept in the field, so later
            ' calls reuse one instance.
            If (Me.SSOCustomerTokenIsValidOperationCompleted Is Nothing) Then
                Me.SSOCustomerTokenIsValidOperationCompleted = AddressOf Me.OnSSOCustomerTokenIsValidOperationCompleted
            End If
            ' InvokeAsync captures the synchronization context of the calling thread, so the
            ' completion callback, and with it the event, runs on that context, for example the UI
            ' thread of a forms application.
            Me.InvokeAsync("SSOCustomerTokenIsValid", New Object() {vendorUsername, vendorPassword, customerToken}, Me.SSOCustomerTokenIsValidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, whether the call succeeded, failed or was cancelled; arg
        ''' is the InvokeCompletedEventArgs the base class passes.
        ''' </summary>
        Private Sub OnSSOCustomerTokenIsValidOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field. With no handler attached at this moment, the
            ' outcome, including any error, is discarded without a trace.
            If (Not (Me.SSOCustomerTokenIsValidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into this operation's own
                ' event args type. A failed call does not throw here; the failure reaches the
                ' handler only as the Error value.
                RaiseEvent SSOCustomerTokenIsValidCompleted(Me, New SSOCustomerTokenIsValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three strings as SSOCustomerTokenIsValid, in the same order, but the
        ''' reply is decoded as CALNENIXCustomerIdentifierGetResult; on the wire, only the
        ''' SOAPAction and the wrapper element name tell the two requests apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/CALNENIXCustomerIdentifierGet", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CALNENIXCustomerIdentifierGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String) As CALNENIXCustomerIdentifierGetResult
            ' Invoke, BeginInvoke and InvokeAsync all send the operation name
            ' CALNENIXCustomerIdentifierGet, and it must match the method name exactly.
            Dim results() As Object = Me.Invoke("CALNENIXCustomerIdentifierGet", New Object() {vendorUsername, vendorPassword, customerToken})
            ' CType throws InvalidCastException if results(0) holds some other type, and yields
            ' Nothing when the reply had no return element.
            Return CType(results(0),CALNENIXCustomerIdentifierGetResult)
        End Function
        
        ''' <summary>
        ''' This method has no attribute of its own. BeginInvoke finds the SOAPAction and element
        ''' layout by the operation name, so the attribute on the blocking method above governs this
        ''' request as well.
        ''' </summary>
        Public Function BeginCALNENIXCustomerIdentifierGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CALNENIXCustomerIdentifierGet", New Object() {vendorUsername, vendorPassword, customerToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The only place where an asynchronous failure of this request surfaces; a callback that
        ''' skips this call never learns that the request failed.
        ''' </summary>
        Public Function EndCALNENIXCustomerIdentifierGet(ByVal asyncResult As System.IAsyncResult) As CALNENIXCustomerIdentifierGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CALNENIXCustomerIdentifierGetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CALNENIXCustomerIdentifierGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String)
            Me.CALNENIXCustomerIdentifierGetAsync(vendorUsername, vendorPassword, customerToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same flow as SSOCustomerTokenIsValidAsync: cache the callback once, start the request,
        ''' and let the completion arrive through CALNENIXCustomerIdentifierGetCompleted.
        ''' </summary>
        Public Overloads Sub CALNENIXCustomerIdentifierGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal userState As Object)
            If (Me.CALNENIXCustomerIdentifierGetOperationCompleted Is Nothing) Then
                Me.CALNENIXCustomerIdentifierGetOperationCompleted = AddressOf Me.OnCALNENIXCustomerIdentifierGetOperationCompleted
            End If
            ' The argument array is written out here by hand, so it has to stay in step with the
            ' blocking method's parameter list whenever that list changes.
            Me.InvokeAsync("CALNENIXCustomerIdentifierGet", New Object() {vendorUsername, vendorPassword, customerToken}, Me.CALNENIXCustomerIdentifierGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the outcome to CALNENIXCustomerIdentifierGetCompleted handlers in this
        ''' operation's own event args type.
        ''' </summary>
        Private Sub OnCALNENIXCustomerIdentifierGetOperationCompleted(ByVal arg As Object)
            ' With no handler at completion time the reply is dropped, even if it carried an
            ' error.
            If (Not (Me.CALNENIXCustomerIdentifierGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CALNENIXCustomerIdentifierGetCompleted(Me, New CALNENIXCustomerIdentifierGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the two vendor credentials and then two more strings, and decodes the reply as
        ''' VendorSSOCustomerIdentifierSetResult, the same class that VendorSSOCustomerIdentifierSet
        ''' returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/CALNENIXCustomerIdentifierSet", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CALNENIXCustomerIdentifierSet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal CALNENIXCustomerIdentifier As String) As VendorSSOCustomerIdentifierSetResult
            ' userName comes before CALNENIXCustomerIdentifier; both are strings, so swapping them
            ' still compiles and sends them reversed.
            Dim results() As Object = Me.Invoke("CALNENIXCustomerIdentifierSet", New Object() {vendorUsername, vendorPassword, userName, CALNENIXCustomerIdentifier})
            ' Because the cast target is shared, a change to VendorSSOCustomerIdentifierSetResult
            ' changes what both identifier-set operations return.
            Return CType(results(0),VendorSSOCustomerIdentifierSetResult)
        End Function
        
        ''' <summary>
        ''' On this path the callback is not marshaled back to the caller's synchronization context,
        ''' unlike the event raised by the Async overloads, so code that touches UI state from the
        ''' callback has to marshal on its own.
        ''' </summary>
        Public Function BeginCALNENIXCustomerIdentifierSet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal CALNENIXCustomerIdentifier As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CALNENIXCustomerIdentifierSet", New Object() {vendorUsername, vendorPassword, userName, CALNENIXCustomerIdentifier}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this only with an IAsyncResult from BeginCALNENIXCustomerIdentifierSet. EndInvoke
        ''' blocks until the reply arrives if it has not arrived yet.
        ''' </summary>
        Public Function EndCALNENIXCustomerIdentifierSet(ByVal asyncResult As System.IAsyncResult) As VendorSSOCustomerIdentifierSetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VendorSSOCustomerIdentifierSetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CALNENIXCustomerIdentifierSetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal CALNENIXCustomerIdentifier As String)
            Me.CALNENIXCustomerIdentifierSetAsync(vendorUsername, vendorPassword, userName, CALNENIXCustomerIdentifier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request with a new four-element array; userState travels with it and comes
        ''' back unchanged in the event args.
        ''' </summary>
        Public Overloads Sub CALNENIXCustomerIdentifierSetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal CALNENIXCustomerIdentifier As String, ByVal userState As Object)
            If (Me.CALNENIXCustomerIdentifierSetOperationCompleted Is Nothing) Then
                Me.CALNENIXCustomerIdentifierSetOperationCompleted = AddressOf Me.OnCALNENIXCustomerIdentifierSetOperationCompleted
            End If
            ' InvokeAsync returns immediately, and the SOAP call continues in the background until
            ' the cached callback fires.
            Me.InvokeAsync("CALNENIXCustomerIdentifierSet", New Object() {vendorUsername, vendorPassword, userName, CALNENIXCustomerIdentifier}, Me.CALNENIXCustomerIdentifierSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class once the request ends, successfully or not.
        ''' </summary>
        Private Sub OnCALNENIXCustomerIdentifierSetOperationCompleted(ByVal arg As Object)
            ' No subscriber means no notification; the reply is not stored anywhere for later
            ' retrieval.
            If (Not (Me.CALNENIXCustomerIdentifierSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments are CALNENIXCustomerIdentifierSetCompletedEventArgs even though
                ' the result type is shared with VendorSSOCustomerIdentifierSet; the two events
                ' are kept separate.
                RaiseEvent CALNENIXCustomerIdentifierSetCompleted(Me, New CALNENIXCustomerIdentifierSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This finds the vendor-side identifier from a customer token. It mirrors
        ''' CALNENIXCustomerIdentifierGet, but has its own result type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/VendorSSOCustomerIdentifierGet", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VendorSSOCustomerIdentifierGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String) As VendorSSOCustomerIdentifierGetResult
            ' Sends the vendor credentials and the customer token, in that order; the base class
            ' deserializes the reply into VendorSSOCustomerIdentifierGetResult before the cast
            ' below.
            Dim results() As Object = Me.Invoke("VendorSSOCustomerIdentifierGet", New Object() {vendorUsername, vendorPassword, customerToken})
            ' A reply with no return element gives Nothing here rather than an exception.
            Return CType(results(0),VendorSSOCustomerIdentifierGetResult)
        End Function
        
        ''' <summary>
        ''' Same three request values as the blocking call, plus the callback and state object,
        ''' which stay on the client side and are never serialized.
        ''' </summary>
        Public Function BeginVendorSSOCustomerIdentifierGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VendorSSOCustomerIdentifierGet", New Object() {vendorUsername, vendorPassword, customerToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows here any fault that ended the request started by
        ''' BeginVendorSSOCustomerIdentifierGet.
        ''' </summary>
        Public Function EndVendorSSOCustomerIdentifierGet(ByVal asyncResult As System.IAsyncResult) As VendorSSOCustomerIdentifierGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VendorSSOCustomerIdentifierGetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VendorSSOCustomerIdentifierGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String)
            Me.VendorSSOCustomerIdentifierGetAsync(vendorUsername, vendorPassword, customerToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Result delivery goes through VendorSSOCustomerIdentifierGetCompleted, so a handler must
        ''' be attached before the reply returns.
        ''' </summary>
        Public Overloads Sub VendorSSOCustomerIdentifierGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal userState As Object)
            If (Me.VendorSSOCustomerIdentifierGetOperationCompleted Is Nothing) Then
                Me.VendorSSOCustomerIdentifierGetOperationCompleted = AddressOf Me.OnVendorSSOCustomerIdentifierGetOperationCompleted
            End If
            ' The operation name string selects the attributed blocking method's metadata; a typo
            ' here would make InvokeAsync fail to find the operation.
            Me.InvokeAsync("VendorSSOCustomerIdentifierGet", New Object() {vendorUsername, vendorPassword, customerToken}, Me.VendorSSOCustomerIdentifierGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked on the synchronization context captured when VendorSSOCustomerIdentifierGetAsync
        ''' started.
        ''' </summary>
        Private Sub OnVendorSSOCustomerIdentifierGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorSSOCustomerIdentifierGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base outcome in VendorSSOCustomerIdentifierGetCompletedEventArgs so
                ' this event's handlers receive that type.
                RaiseEvent VendorSSOCustomerIdentifierGetCompleted(Me, New VendorSSOCustomerIdentifierGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The customer is identified by customerToken here, while CALNENIXCustomerIdentifierSet uses
        ''' a user name. The parameter VendorsSSOCustomerIdentifier keeps its spelling because it is
        ''' also the element name on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/VendorSSOCustomerIdentifierSet", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VendorSSOCustomerIdentifierSet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal VendorsSSOCustomerIdentifier As String) As VendorSSOCustomerIdentifierSetResult
            ' Sends four strings: the vendor credentials, the customer token and then the
            ' vendor-side identifier to store. A swap of the last two compiles, because both are
            ' strings.
            Dim results() As Object = Me.Invoke("VendorSSOCustomerIdentifierSet", New Object() {vendorUsername, vendorPassword, customerToken, VendorsSSOCustomerIdentifier})
            ' Shares its cast target with the CALNENIXCustomerIdentifierSet path; both paths
            ' return whatever VendorSSOCustomerIdentifierSetResult deserializes into.
            Return CType(results(0),VendorSSOCustomerIdentifierSetResult)
        End Function
        
        ''' <summary>
        ''' Argument order matches the blocking method, with callback and asyncState appended after
        ''' the four request values.
        ''' </summary>
        Public Function BeginVendorSSOCustomerIdentifierSet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal VendorsSSOCustomerIdentifier As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VendorSSOCustomerIdentifierSet", New Object() {vendorUsername, vendorPassword, customerToken, VendorsSSOCustomerIdentifier}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and returns the reply of the call started by
        ''' BeginVendorSSOCustomerIdentifierSet; faults are rethrown here.
        ''' </summary>
        Public Function EndVendorSSOCustomerIdentifierSet(ByVal asyncResult As System.IAsyncResult) As VendorSSOCustomerIdentifierSetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VendorSSOCustomerIdentifierSetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VendorSSOCustomerIdentifierSetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal VendorsSSOCustomerIdentifier As String)
            Me.VendorSSOCustomerIdentifierSetAsync(vendorUsername, vendorPassword, customerToken, VendorsSSOCustomerIdentifier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through VendorSSOCustomerIdentifierSetCompleted only.
        ''' </summary>
        Public Overloads Sub VendorSSOCustomerIdentifierSetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal VendorsSSOCustomerIdentifier As String, ByVal userState As Object)
            If (Me.VendorSSOCustomerIdentifierSetOperationCompleted Is Nothing) Then
                Me.VendorSSOCustomerIdentifierSetOperationCompleted = AddressOf Me.OnVendorSSOCustomerIdentifierSetOperationCompleted
            End If
            ' InvokeAsync gets its own copy of the argument array; changing the caller's strings
            ' afterwards cannot alter the request.
            Me.InvokeAsync("VendorSSOCustomerIdentifierSet", New Object() {vendorUsername, vendorPassword, customerToken, VendorsSSOCustomerIdentifier}, Me.VendorSSOCustomerIdentifierSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class outcome for VendorSSOCustomerIdentifierSetAsync.
        ''' </summary>
        Private Sub OnVendorSSOCustomerIdentifierSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorSSOCustomerIdentifierSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, the cancellation flag and userState pass through untouched, so the
                ' handler must check Error before using any result.
                RaiseEvent VendorSSOCustomerIdentifierSetCompleted(Me, New VendorSSOCustomerIdentifierSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the vendor credentials and the customer token. The client keeps no session state
        ''' of its own, so nothing local changes whatever the server answers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerLogout", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerLogout(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String) As SSOCustomerLogoutResult
            ' A fault here propagates to the caller; no local logout state exists to roll back.
            Dim results() As Object = Me.Invoke("SSOCustomerLogout", New Object() {vendorUsername, vendorPassword, customerToken})
            ' Nothing comes back if the reply lacked a return element.
            Return CType(results(0),SSOCustomerLogoutResult)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the same request; the callback runs when the reply arrives.
        ''' </summary>
        Public Function BeginSSOCustomerLogout(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerLogout", New Object() {vendorUsername, vendorPassword, customerToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request from BeginSSOCustomerLogout ends, then returns its decoded
        ''' result or rethrows its failure.
        ''' </summary>
        Public Function EndSSOCustomerLogout(ByVal asyncResult As System.IAsyncResult) As SSOCustomerLogoutResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerLogoutResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerLogoutAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String)
            Me.SSOCustomerLogoutAsync(vendorUsername, vendorPassword, customerToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is filled on first use and shared by every later
        ''' SSOCustomerLogoutAsync call on this instance.
        ''' </summary>
        Public Overloads Sub SSOCustomerLogoutAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal userState As Object)
            If (Me.SSOCustomerLogoutOperationCompleted Is Nothing) Then
                Me.SSOCustomerLogoutOperationCompleted = AddressOf Me.OnSSOCustomerLogoutOperationCompleted
            End If
            ' A pending call can be withdrawn with CancelAsync(userState); it then completes with
            ' Cancelled set.
            Me.InvokeAsync("SSOCustomerLogout", New Object() {vendorUsername, vendorPassword, customerToken}, Me.SSOCustomerLogoutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per SSOCustomerLogoutAsync call.
        ''' </summary>
        Private Sub OnSSOCustomerLogoutOperationCompleted(ByVal arg As Object)
            ' An unhandled completion is discarded silently, including a failed logout request.
            If (Not (Me.SSOCustomerLogoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SSOCustomerLogoutCompleted(Me, New SSOCustomerLogoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The fourth parameter is named url. Because Visual Basic names are case-insensitive, it
        ''' hides the class's Url property inside this method and its Begin and Async counterparts;
        ''' the value is only sent as a request element and does not change the endpoint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/VendorTokenEncrypt", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VendorTokenEncrypt(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal url As String) As VendorTokenEncryptResult
            ' vendorBlock goes third and url fourth; both are strings, so a swap compiles.
            Dim results() As Object = Me.Invoke("VendorTokenEncrypt", New Object() {vendorUsername, vendorPassword, vendorBlock, url})
            ' The encrypted output, if any, is inside the VendorTokenEncryptResult returned here.
            Return CType(results(0),VendorTokenEncryptResult)
        End Function
        
        ''' <summary>
        ''' Here too url is the request value, not the endpoint: the request goes to Me.Url whatever
        ''' this argument holds.
        ''' </summary>
        Public Function BeginVendorTokenEncrypt(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal url As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VendorTokenEncrypt", New Object() {vendorUsername, vendorPassword, vendorBlock, url}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows the fault or network error of the request started by BeginVendorTokenEncrypt.
        ''' </summary>
        Public Function EndVendorTokenEncrypt(ByVal asyncResult As System.IAsyncResult) As VendorTokenEncryptResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VendorTokenEncryptResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VendorTokenEncryptAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal url As String)
            Me.VendorTokenEncryptAsync(vendorUsername, vendorPassword, vendorBlock, url, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the encrypt request in the background; the result arrives through
        ''' VendorTokenEncryptCompleted.
        ''' </summary>
        Public Overloads Sub VendorTokenEncryptAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal url As String, ByVal userState As Object)
            If (Me.VendorTokenEncryptOperationCompleted Is Nothing) Then
                Me.VendorTokenEncryptOperationCompleted = AddressOf Me.OnVendorTokenEncryptOperationCompleted
            End If
            ' Inside this method, url refers to the parameter, which is what ends up in the
            ' request.
            Me.InvokeAsync("VendorTokenEncrypt", New Object() {vendorUsername, vendorPassword, vendorBlock, url}, Me.VendorTokenEncryptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the base class outcome for VendorTokenEncryptAsync.
        ''' </summary>
        Private Sub OnVendorTokenEncryptOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorTokenEncryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets VendorTokenEncryptCompletedEventArgs built from the four base
                ' values.
                RaiseEvent VendorTokenEncryptCompleted(Me, New VendorTokenEncryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the vendor credentials, then vendorBlock, then customerToken; the two blocks are
        ''' plain strings, so their order is not checked by the compiler.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/CustomerTokenDecrypt", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerTokenDecrypt(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal customerToken As String) As CustomerTokenDecryptResult
            ' The array must keep vendorBlock before customerToken to match the parameter order
            ' the attribute describes.
            Dim results() As Object = Me.Invoke("CustomerTokenDecrypt", New Object() {vendorUsername, vendorPassword, vendorBlock, customerToken})
            ' Returns Nothing when the reply carries no return element.
            Return CType(results(0),CustomerTokenDecryptResult)
        End Function
        
        ''' <summary>
        ''' Begins the decrypt request without blocking; asyncState is returned through the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginCustomerTokenDecrypt(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal customerToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CustomerTokenDecrypt", New Object() {vendorUsername, vendorPassword, vendorBlock, customerToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call exactly once for each BeginCustomerTokenDecrypt; it returns the decoded result or
        ''' rethrows the failure.
        ''' </summary>
        Public Function EndCustomerTokenDecrypt(ByVal asyncResult As System.IAsyncResult) As CustomerTokenDecryptResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CustomerTokenDecryptResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CustomerTokenDecryptAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal customerToken As String)
            Me.CustomerTokenDecryptAsync(vendorUsername, vendorPassword, vendorBlock, customerToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion arrives through CustomerTokenDecryptCompleted on the caller's captured
        ''' context.
        ''' </summary>
        Public Overloads Sub CustomerTokenDecryptAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal vendorBlock As String, ByVal customerToken As String, ByVal userState As Object)
            If (Me.CustomerTokenDecryptOperationCompleted Is Nothing) Then
                Me.CustomerTokenDecryptOperationCompleted = AddressOf Me.OnCustomerTokenDecryptOperationCompleted
            End If
            ' The same four values are sent as in the blocking call.
            Me.InvokeAsync("CustomerTokenDecrypt", New Object() {vendorUsername, vendorPassword, vendorBlock, customerToken}, Me.CustomerTokenDecryptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the asynchronous decrypt request ends.
        ''' </summary>
        Private Sub OnCustomerTokenDecryptOperationCompleted(ByVal arg As Object)
            If (Not (Me.CustomerTokenDecryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds CustomerTokenDecryptCompletedEventArgs from the base outcome for the
                ' subscribed handlers.
                RaiseEvent CustomerTokenDecryptCompleted(Me, New CustomerTokenDecryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries two credential pairs. The first pair, as in every operation here, leads the
        ''' request; theVendorUsername, theVendorPassword and webServiceUri follow as three further
        ''' elements. All five are strings, so mixing up the pairs still compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/AuthorizeAccess", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeAccess(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal theVendorUsername As String, ByVal theVendorPassword As String, ByVal webServiceUri As String) As AuthorizeAccessResult
            ' Position matters: the first two array entries fill the vendorUsername and
            ' vendorPassword elements, and entries three and four fill theVendorUsername and
            ' theVendorPassword.
            Dim results() As Object = Me.Invoke("AuthorizeAccess", New Object() {vendorUsername, vendorPassword, theVendorUsername, theVendorPassword, webServiceUri})
            ' The reply is cast to AuthorizeAccessResult; a reply without a return element gives
            ' Nothing.
            Return CType(results(0),AuthorizeAccessResult)
        End Function
        
        ''' <summary>
        ''' Same five request values, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginAuthorizeAccess(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal theVendorUsername As String, ByVal theVendorPassword As String, ByVal webServiceUri As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeAccess", New Object() {vendorUsername, vendorPassword, theVendorUsername, theVendorPassword, webServiceUri}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by BeginAuthorizeAccess.
        ''' </summary>
        Public Function EndAuthorizeAccess(ByVal asyncResult As System.IAsyncResult) As AuthorizeAccessResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AuthorizeAccessResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AuthorizeAccessAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal theVendorUsername As String, ByVal theVendorPassword As String, ByVal webServiceUri As String)
            Me.AuthorizeAccessAsync(vendorUsername, vendorPassword, theVendorUsername, theVendorPassword, webServiceUri, Nothing)
        End Sub
        
        ''' <summary>
        ''' Result delivery is through AuthorizeAccessCompleted.
        ''' </summary>
        Public Overloads Sub AuthorizeAccessAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal theVendorUsername As String, ByVal theVendorPassword As String, ByVal webServiceUri As String, ByVal userState As Object)
            If (Me.AuthorizeAccessOperationCompleted Is Nothing) Then
                Me.AuthorizeAccessOperationCompleted = AddressOf Me.OnAuthorizeAccessOperationCompleted
            End If
            ' The five-value array here must match the blocking method's parameter order exactly.
            Me.InvokeAsync("AuthorizeAccess", New Object() {vendorUsername, vendorPassword, theVendorUsername, theVendorPassword, webServiceUri}, Me.AuthorizeAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when AuthorizeAccessAsync started.
        ''' </summary>
        Private Sub OnAuthorizeAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.AuthorizeAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive AuthorizeAccessCompletedEventArgs carrying Error, Cancelled and
                ' userState as given by the base class.
                RaiseEvent AuthorizeAccessCompleted(Me, New AuthorizeAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This looks up a customer by CALNENIXCustomerId. GetByEmail, GetByUsername and
        ''' GetByCustomerToken return the same SSOCustomerGetResult type, so a change to that type
        ''' affects all four lookups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerGet", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CALNENIXCustomerId As String) As SSOCustomerGetResult
            ' Sends CALNENIXCustomerId as the third element; among the four lookups only this
            ' element's name and the SOAPAction differ.
            Dim results() As Object = Me.Invoke("SSOCustomerGet", New Object() {vendorUsername, vendorPassword, CALNENIXCustomerId})
            ' Nothing comes back when the reply has no return element, for example if the server
            ' sends an empty response body element.
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Begins the lookup by identifier without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CALNENIXCustomerId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerGet", New Object() {vendorUsername, vendorPassword, CALNENIXCustomerId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same SSOCustomerGetResult type as the blocking lookup, or rethrows its
        ''' failure.
        ''' </summary>
        Public Function EndSSOCustomerGet(ByVal asyncResult As System.IAsyncResult) As SSOCustomerGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CALNENIXCustomerId As String)
            Me.SSOCustomerGetAsync(vendorUsername, vendorPassword, CALNENIXCustomerId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerGetCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CALNENIXCustomerId As String, ByVal userState As Object)
            If (Me.SSOCustomerGetOperationCompleted Is Nothing) Then
                Me.SSOCustomerGetOperationCompleted = AddressOf Me.OnSSOCustomerGetOperationCompleted
            End If
            ' The third array entry is sent as the CALNENIXCustomerId element.
            Me.InvokeAsync("SSOCustomerGet", New Object() {vendorUsername, vendorPassword, CALNENIXCustomerId}, Me.SSOCustomerGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of SSOCustomerGetAsync.
        ''' </summary>
        Private Sub OnSSOCustomerGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler on SSOCustomerGetCompleted does not see the completions of the three
                ' other lookups, which raise their own events.
                RaiseEvent SSOCustomerGetCompleted(Me, New SSOCustomerGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by the EmailAddress element; the reply decodes into the same
        ''' SSOCustomerGetResult used by the other three lookups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerGetByEmail", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerGetByEmail(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal EmailAddress As String) As SSOCustomerGetResult
            ' The vendor credentials come first, then the address.
            Dim results() As Object = Me.Invoke("SSOCustomerGetByEmail", New Object() {vendorUsername, vendorPassword, EmailAddress})
            ' CType returns Nothing for a missing return element.
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Starts the lookup by address without waiting.
        ''' </summary>
        Public Function BeginSSOCustomerGetByEmail(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal EmailAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerGetByEmail", New Object() {vendorUsername, vendorPassword, EmailAddress}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives if needed, then returns it or rethrows its failure.
        ''' </summary>
        Public Function EndSSOCustomerGetByEmail(ByVal asyncResult As System.IAsyncResult) As SSOCustomerGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetByEmailAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal EmailAddress As String)
            Me.SSOCustomerGetByEmailAsync(vendorUsername, vendorPassword, EmailAddress, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerGetByEmailCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetByEmailAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal EmailAddress As String, ByVal userState As Object)
            If (Me.SSOCustomerGetByEmailOperationCompleted Is Nothing) Then
                Me.SSOCustomerGetByEmailOperationCompleted = AddressOf Me.OnSSOCustomerGetByEmailOperationCompleted
            End If
            ' Each call sends a new three-element array.
            Me.InvokeAsync("SSOCustomerGetByEmail", New Object() {vendorUsername, vendorPassword, EmailAddress}, Me.SSOCustomerGetByEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous lookup by address ends.
        ''' </summary>
        Private Sub OnSSOCustomerGetByEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerGetByEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives SSOCustomerGetByEmailCompletedEventArgs, not
                ' SSOCustomerGetCompletedEventArgs, although the result class is the same.
                RaiseEvent SSOCustomerGetByEmailCompleted(Me, New SSOCustomerGetByEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The third element is named UserName, with that capitalization; XML element names are
        ''' case-sensitive, so the parameter name must keep matching what the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerGetByUsername", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerGetByUsername(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String) As SSOCustomerGetResult
            ' The user name is the only lookup key sent besides the vendor credentials.
            Dim results() As Object = Me.Invoke("SSOCustomerGetByUsername", New Object() {vendorUsername, vendorPassword, UserName})
            ' Returns Nothing if the reply has no return element.
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the lookup by user name.
        ''' </summary>
        Public Function BeginSSOCustomerGetByUsername(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerGetByUsername", New Object() {vendorUsername, vendorPassword, UserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSOCustomerGetByUsername.
        ''' </summary>
        Public Function EndSSOCustomerGetByUsername(ByVal asyncResult As System.IAsyncResult) As SSOCustomerGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetByUsernameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String)
            Me.SSOCustomerGetByUsernameAsync(vendorUsername, vendorPassword, UserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerGetByUsernameCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetByUsernameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal userState As Object)
            If (Me.SSOCustomerGetByUsernameOperationCompleted Is Nothing) Then
                Me.SSOCustomerGetByUsernameOperationCompleted = AddressOf Me.OnSSOCustomerGetByUsernameOperationCompleted
            End If
            ' The operation name must match the blocking method exactly for InvokeAsync to find
            ' its metadata.
            Me.InvokeAsync("SSOCustomerGetByUsername", New Object() {vendorUsername, vendorPassword, UserName}, Me.SSOCustomerGetByUsernameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each SSOCustomerGetByUsernameAsync call.
        ''' </summary>
        Private Sub OnSSOCustomerGetByUsernameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerGetByUsernameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded, not thrown; handlers check them first.
                RaiseEvent SSOCustomerGetByUsernameCompleted(Me, New SSOCustomerGetByUsernameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by customerToken; this is the only one of the four lookups that takes the token
        ''' rather than a stored identifier, address or name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerGetByCustomerToken", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerGetByCustomerToken(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String) As SSOCustomerGetResult
            ' Sends the vendor credentials followed by the token.
            Dim results() As Object = Me.Invoke("SSOCustomerGetByCustomerToken", New Object() {vendorUsername, vendorPassword, customerToken})
            ' Nothing is returned when the reply carries no return element.
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Begins the token lookup without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerGetByCustomerToken(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerGetByCustomerToken", New Object() {vendorUsername, vendorPassword, customerToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault of the request started by BeginSSOCustomerGetByCustomerToken.
        ''' </summary>
        Public Function EndSSOCustomerGetByCustomerToken(ByVal asyncResult As System.IAsyncResult) As SSOCustomerGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerGetResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetByCustomerTokenAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String)
            Me.SSOCustomerGetByCustomerTokenAsync(vendorUsername, vendorPassword, customerToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerGetByCustomerTokenCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerGetByCustomerTokenAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal userState As Object)
            If (Me.SSOCustomerGetByCustomerTokenOperationCompleted Is Nothing) Then
                Me.SSOCustomerGetByCustomerTokenOperationCompleted = AddressOf Me.OnSSOCustomerGetByCustomerTokenOperationCompleted
            End If
            ' The same three values as the blocking call are sent.
            Me.InvokeAsync("SSOCustomerGetByCustomerToken", New Object() {vendorUsername, vendorPassword, customerToken}, Me.SSOCustomerGetByCustomerTokenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of the asynchronous token lookup.
        ''' </summary>
        Private Sub OnSSOCustomerGetByCustomerTokenOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerGetByCustomerTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOCustomerGetByCustomerTokenCompletedEventArgs built from the base
                ' values.
                RaiseEvent SSOCustomerGetByCustomerTokenCompleted(Me, New SSOCustomerGetByCustomerTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight request values: vendor credentials, userName, newPassword, emailAddress,
        ''' firstName, lastName and the Boolean SSOCustomerTokenNeeded, which is serialized as an
        ''' XML boolean element. Every value before the flag is a string, so any reordering among
        ''' them compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerRegisterWithRandomPassword", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerRegisterWithRandomPassword(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean) As SSOCustomerRegisterResult
            ' The array must keep the declared order; for example, the fifth entry fills the
            ' emailAddress element.
            Dim results() As Object = Me.Invoke("SSOCustomerRegisterWithRandomPassword", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded})
            ' All three register operations return SSOCustomerRegisterResult, so a change to that
            ' class affects them all.
            Return CType(results(0),SSOCustomerRegisterResult)
        End Function
        
        ''' <summary>
        ''' Same eight values as the blocking call, then callback and asyncState.
        ''' </summary>
        Public Function BeginSSOCustomerRegisterWithRandomPassword(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerRegisterWithRandomPassword", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the register result or rethrows the failure of the call started by
        ''' BeginSSOCustomerRegisterWithRandomPassword.
        ''' </summary>
        Public Function EndSSOCustomerRegisterWithRandomPassword(ByVal asyncResult As System.IAsyncResult) As SSOCustomerRegisterResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerRegisterResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerRegisterWithRandomPasswordAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean)
            Me.SSOCustomerRegisterWithRandomPasswordAsync(vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerRegisterWithRandomPasswordCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerRegisterWithRandomPasswordAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean, ByVal userState As Object)
            If (Me.SSOCustomerRegisterWithRandomPasswordOperationCompleted Is Nothing) Then
                Me.SSOCustomerRegisterWithRandomPasswordOperationCompleted = AddressOf Me.OnSSOCustomerRegisterWithRandomPasswordOperationCompleted
            End If
            ' The Boolean is boxed into the object array along with the seven strings.
            Me.InvokeAsync("SSOCustomerRegisterWithRandomPassword", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded}, Me.SSOCustomerRegisterWithRandomPasswordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class once the asynchronous register request ends.
        ''' </summary>
        Private Sub OnSSOCustomerRegisterWithRandomPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerRegisterWithRandomPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the base outcome wrapped in this operation's event args.
                RaiseEvent SSOCustomerRegisterWithRandomPasswordCompleted(Me, New SSOCustomerRegisterWithRandomPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven values and no token flag: the vendor credentials followed by userName,
        ''' newPassword, emailAddress, firstName and lastName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerRegister", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerRegister(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String) As SSOCustomerRegisterResult
            ' Same order as the other register operations, minus the trailing Boolean.
            Dim results() As Object = Me.Invoke("SSOCustomerRegister", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName})
            ' Nothing is returned if the reply lacks a return element.
            Return CType(results(0),SSOCustomerRegisterResult)
        End Function
        
        ''' <summary>
        ''' Begins the register request without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerRegister(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerRegister", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSOCustomerRegister.
        ''' </summary>
        Public Function EndSSOCustomerRegister(ByVal asyncResult As System.IAsyncResult) As SSOCustomerRegisterResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerRegisterResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerRegisterAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String)
            Me.SSOCustomerRegisterAsync(vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerRegisterCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerRegisterAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal userState As Object)
            If (Me.SSOCustomerRegisterOperationCompleted Is Nothing) Then
                Me.SSOCustomerRegisterOperationCompleted = AddressOf Me.OnSSOCustomerRegisterOperationCompleted
            End If
            ' The seven-element array must mirror the blocking method's parameter list.
            Me.InvokeAsync("SSOCustomerRegister", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName}, Me.SSOCustomerRegisterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous register outcome.
        ''' </summary>
        Private Sub OnSSOCustomerRegisterOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerRegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the handler unchanged.
                RaiseEvent SSOCustomerRegisterCompleted(Me, New SSOCustomerRegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes exactly the same parameter list as SSOCustomerRegisterWithRandomPassword; only the
        ''' operation name and SOAPAction differ, so calling the wrong one of the two compiles and
        ''' sends a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerRegisterLogin", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerRegisterLogin(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean) As SSOCustomerRegisterResult
            ' The Boolean SSOCustomerTokenNeeded is again the eighth and last element.
            Dim results() As Object = Me.Invoke("SSOCustomerRegisterLogin", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded})
            ' Decoded into the shared SSOCustomerRegisterResult.
            Return CType(results(0),SSOCustomerRegisterResult)
        End Function
        
        ''' <summary>
        ''' Same eight values plus callback and asyncState.
        ''' </summary>
        Public Function BeginSSOCustomerRegisterLogin(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerRegisterLogin", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by BeginSSOCustomerRegisterLogin.
        ''' </summary>
        Public Function EndSSOCustomerRegisterLogin(ByVal asyncResult As System.IAsyncResult) As SSOCustomerRegisterResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerRegisterResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerRegisterLoginAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean)
            Me.SSOCustomerRegisterLoginAsync(vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerRegisterLoginCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerRegisterLoginAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal newPassword As String, ByVal emailAddress As String, ByVal firstName As String, ByVal lastName As String, ByVal SSOCustomerTokenNeeded As Boolean, ByVal userState As Object)
            If (Me.SSOCustomerRegisterLoginOperationCompleted Is Nothing) Then
                Me.SSOCustomerRegisterLoginOperationCompleted = AddressOf Me.OnSSOCustomerRegisterLoginOperationCompleted
            End If
            ' The operation name here is the only thing that sets this request apart from the
            ' random-password variant.
            Me.InvokeAsync("SSOCustomerRegisterLogin", New Object() {vendorUsername, vendorPassword, userName, newPassword, emailAddress, firstName, lastName, SSOCustomerTokenNeeded}, Me.SSOCustomerRegisterLoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when SSOCustomerRegisterLoginAsync started.
        ''' </summary>
        Private Sub OnSSOCustomerRegisterLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerRegisterLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOCustomerRegisterLoginCompletedEventArgs.
                RaiseEvent SSOCustomerRegisterLoginCompleted(Me, New SSOCustomerRegisterLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The customer is found by CustomerEmailAddress, not by the current user name. For a
        ''' lookup by identifier, use SSOCustomerUpdateUserNameByCalnenixID instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdateUserName", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdateUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newUserName As String) As SSOCustomerUpdateResult
            ' Sends CustomerEmailAddress third and newUserName fourth; both are strings, so a swap
            ' compiles.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdateUserName", New Object() {vendorUsername, vendorPassword, CustomerEmailAddress, newUserName})
            ' All update operations cast to SSOCustomerUpdateResult, so this result class is
            ' shared widely.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Begins the user-name update without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerUpdateUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newUserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdateUserName", New Object() {vendorUsername, vendorPassword, CustomerEmailAddress, newUserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the update result or rethrows the failure.
        ''' </summary>
        Public Function EndSSOCustomerUpdateUserName(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newUserName As String)
            Me.SSOCustomerUpdateUserNameAsync(vendorUsername, vendorPassword, CustomerEmailAddress, newUserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdateUserNameCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newUserName As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdateUserNameOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdateUserNameOperationCompleted = AddressOf Me.OnSSOCustomerUpdateUserNameOperationCompleted
            End If
            ' The array order must match the blocking method: address, then new name.
            Me.InvokeAsync("SSOCustomerUpdateUserName", New Object() {vendorUsername, vendorPassword, CustomerEmailAddress, newUserName}, Me.SSOCustomerUpdateUserNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous user-name update ends.
        ''' </summary>
        Private Sub OnSSOCustomerUpdateUserNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdateUserNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive SSOCustomerUpdateUserNameCompletedEventArgs.
                RaiseEvent SSOCustomerUpdateUserNameCompleted(Me, New SSOCustomerUpdateUserNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends oldEmailAddress before newEmailAddress; reversing them compiles because both are
        ''' strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdateEmail", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdateEmail(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String) As SSOCustomerUpdateResult
            ' The old address comes first in the array, as in the declared parameters.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdateEmail", New Object() {vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress})
            ' Returns the shared SSOCustomerUpdateResult, or Nothing when the reply has no return
            ' element.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Begins the address update without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerUpdateEmail(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdateEmail", New Object() {vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSOCustomerUpdateEmail.
        ''' </summary>
        Public Function EndSSOCustomerUpdateEmail(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateEmailAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String)
            Me.SSOCustomerUpdateEmailAsync(vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdateEmailCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateEmailAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdateEmailOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdateEmailOperationCompleted = AddressOf Me.OnSSOCustomerUpdateEmailOperationCompleted
            End If
            ' Sends the same four values as the blocking call.
            Me.InvokeAsync("SSOCustomerUpdateEmail", New Object() {vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress}, Me.SSOCustomerUpdateEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of SSOCustomerUpdateEmailAsync.
        ''' </summary>
        Private Sub OnSSOCustomerUpdateEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdateEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed to the handler, not thrown.
                RaiseEvent SSOCustomerUpdateEmailCompleted(Me, New SSOCustomerUpdateEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The customer is found by CustomerEmailAddress. The ByCalnenixID and ByUserName variants
        ''' find the customer by other keys.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdatePassword", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdatePassword(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newPassword As String) As SSOCustomerUpdateResult
            ' CustomerEmailAddress goes third and newPassword fourth.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdatePassword", New Object() {vendorUsername, vendorPassword, CustomerEmailAddress, newPassword})
            ' The reply is cast to the shared update result type.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Starts the password update without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerUpdatePassword(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdatePassword", New Object() {vendorUsername, vendorPassword, CustomerEmailAddress, newPassword}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the update result or rethrows any failure of the request.
        ''' </summary>
        Public Function EndSSOCustomerUpdatePassword(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdatePasswordAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newPassword As String)
            Me.SSOCustomerUpdatePasswordAsync(vendorUsername, vendorPassword, CustomerEmailAddress, newPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdatePasswordCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdatePasswordAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CustomerEmailAddress As String, ByVal newPassword As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdatePasswordOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdatePasswordOperationCompleted = AddressOf Me.OnSSOCustomerUpdatePasswordOperationCompleted
            End If
            ' The array must keep the address before the new password.
            Me.InvokeAsync("SSOCustomerUpdatePassword", New Object() {vendorUsername, vendorPassword, CustomerEmailAddress, newPassword}, Me.SSOCustomerUpdatePasswordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once the asynchronous password update ends.
        ''' </summary>
        Private Sub OnSSOCustomerUpdatePasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdatePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOCustomerUpdatePasswordCompletedEventArgs.
                RaiseEvent SSOCustomerUpdatePasswordCompleted(Me, New SSOCustomerUpdatePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends userName and password after the vendor credentials and returns
        ''' SSOCustomerAuthenticateResult, a different class from the
        ''' CustomerAuthenticateAndGetCustomerIdResult of the three CustomerAuthenticateAndGet
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerAuthenticate", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerAuthenticate(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal password As String) As SSOCustomerAuthenticateResult
            ' Four strings, in declared order; user name before password.
            Dim results() As Object = Me.Invoke("SSOCustomerAuthenticate", New Object() {vendorUsername, vendorPassword, userName, password})
            ' A reply without a return element gives Nothing.
            Return CType(results(0),SSOCustomerAuthenticateResult)
        End Function
        
        ''' <summary>
        ''' Begins authentication without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerAuthenticate(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerAuthenticate", New Object() {vendorUsername, vendorPassword, userName, password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSOCustomerAuthenticate.
        ''' </summary>
        Public Function EndSSOCustomerAuthenticate(ByVal asyncResult As System.IAsyncResult) As SSOCustomerAuthenticateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerAuthenticateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerAuthenticateAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal password As String)
            Me.SSOCustomerAuthenticateAsync(vendorUsername, vendorPassword, userName, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerAuthenticateCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerAuthenticateAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userName As String, ByVal password As String, ByVal userState As Object)
            If (Me.SSOCustomerAuthenticateOperationCompleted Is Nothing) Then
                Me.SSOCustomerAuthenticateOperationCompleted = AddressOf Me.OnSSOCustomerAuthenticateOperationCompleted
            End If
            ' The four values here must follow the blocking method's order.
            Me.InvokeAsync("SSOCustomerAuthenticate", New Object() {vendorUsername, vendorPassword, userName, password}, Me.SSOCustomerAuthenticateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous authentication outcome.
        ''' </summary>
        Private Sub OnSSOCustomerAuthenticateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerAuthenticateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler must read Error before trusting any result in the args.
                RaiseEvent SSOCustomerAuthenticateCompleted(Me, New SSOCustomerAuthenticateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DuplicateCustomerXML is a string, so any XML it holds is sent as escaped text inside
        ''' that element, not as nested elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSODeleteDuplicateCustomer", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSODeleteDuplicateCustomer(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal DuplicateCustomerXML As String) As SSODeleteDuplicateCustomerResult
            ' Only three values are sent: the vendor credentials and that text.
            Dim results() As Object = Me.Invoke("SSODeleteDuplicateCustomer", New Object() {vendorUsername, vendorPassword, DuplicateCustomerXML})
            ' Returns SSODeleteDuplicateCustomerResult, or Nothing if the reply has no return
            ' element.
            Return CType(results(0),SSODeleteDuplicateCustomerResult)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking.
        ''' </summary>
        Public Function BeginSSODeleteDuplicateCustomer(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal DuplicateCustomerXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSODeleteDuplicateCustomer", New Object() {vendorUsername, vendorPassword, DuplicateCustomerXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault of the request started by BeginSSODeleteDuplicateCustomer.
        ''' </summary>
        Public Function EndSSODeleteDuplicateCustomer(ByVal asyncResult As System.IAsyncResult) As SSODeleteDuplicateCustomerResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSODeleteDuplicateCustomerResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSODeleteDuplicateCustomerAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal DuplicateCustomerXML As String)
            Me.SSODeleteDuplicateCustomerAsync(vendorUsername, vendorPassword, DuplicateCustomerXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSODeleteDuplicateCustomerCompleted.
        ''' </summary>
        Public Overloads Sub SSODeleteDuplicateCustomerAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal DuplicateCustomerXML As String, ByVal userState As Object)
            If (Me.SSODeleteDuplicateCustomerOperationCompleted Is Nothing) Then
                Me.SSODeleteDuplicateCustomerOperationCompleted = AddressOf Me.OnSSODeleteDuplicateCustomerOperationCompleted
            End If
            ' The XML text travels as the third element.
            Me.InvokeAsync("SSODeleteDuplicateCustomer", New Object() {vendorUsername, vendorPassword, DuplicateCustomerXML}, Me.SSODeleteDuplicateCustomerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous request ends.
        ''' </summary>
        Private Sub OnSSODeleteDuplicateCustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSODeleteDuplicateCustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive SSODeleteDuplicateCustomerCompletedEventArgs.
                RaiseEvent SSODeleteDuplicateCustomerCompleted(Me, New SSODeleteDuplicateCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends masterCustomerID third and subCustomerId fourth; both are strings, so their order
        ''' is not checked by the compiler.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSODeleteAnonymizedCustomer", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSODeleteAnonymizedCustomer(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal masterCustomerID As String, ByVal subCustomerId As String) As SSODeleteAnonymizedCustomerResult
            ' The array keeps masterCustomerID before subCustomerId.
            Dim results() As Object = Me.Invoke("SSODeleteAnonymizedCustomer", New Object() {vendorUsername, vendorPassword, masterCustomerID, subCustomerId})
            ' Decoded into SSODeleteAnonymizedCustomerResult.
            Return CType(results(0),SSODeleteAnonymizedCustomerResult)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking.
        ''' </summary>
        Public Function BeginSSODeleteAnonymizedCustomer(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal masterCustomerID As String, ByVal subCustomerId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSODeleteAnonymizedCustomer", New Object() {vendorUsername, vendorPassword, masterCustomerID, subCustomerId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSODeleteAnonymizedCustomer.
        ''' </summary>
        Public Function EndSSODeleteAnonymizedCustomer(ByVal asyncResult As System.IAsyncResult) As SSODeleteAnonymizedCustomerResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSODeleteAnonymizedCustomerResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSODeleteAnonymizedCustomerAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal masterCustomerID As String, ByVal subCustomerId As String)
            Me.SSODeleteAnonymizedCustomerAsync(vendorUsername, vendorPassword, masterCustomerID, subCustomerId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSODeleteAnonymizedCustomerCompleted.
        ''' </summary>
        Public Overloads Sub SSODeleteAnonymizedCustomerAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal masterCustomerID As String, ByVal subCustomerId As String, ByVal userState As Object)
            If (Me.SSODeleteAnonymizedCustomerOperationCompleted Is Nothing) Then
                Me.SSODeleteAnonymizedCustomerOperationCompleted = AddressOf Me.OnSSODeleteAnonymizedCustomerOperationCompleted
            End If
            ' Same four values as the blocking call.
            Me.InvokeAsync("SSODeleteAnonymizedCustomer", New Object() {vendorUsername, vendorPassword, masterCustomerID, subCustomerId}, Me.SSODeleteAnonymizedCustomerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of the asynchronous request.
        ''' </summary>
        Private Sub OnSSODeleteAnonymizedCustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSODeleteAnonymizedCustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the handler unchanged.
                RaiseEvent SSODeleteAnonymizedCustomerCompleted(Me, New SSODeleteAnonymizedCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The third element is named username in lower case, while other operations use UserName
        ''' or userName. Element names are case-sensitive, so each spelling must stay as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerDoesVendorCustomerExist", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerDoesVendorCustomerExist(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal username As String) As SSOVendorCustomerResult
            ' Sends the vendor credentials and the user name only.
            Dim results() As Object = Me.Invoke("SSOCustomerDoesVendorCustomerExist", New Object() {vendorUsername, vendorPassword, username})
            ' Returns SSOVendorCustomerResult, a class used by no other operation here.
            Return CType(results(0),SSOVendorCustomerResult)
        End Function
        
        ''' <summary>
        ''' Begins the existence check without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerDoesVendorCustomerExist(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerDoesVendorCustomerExist", New Object() {vendorUsername, vendorPassword, username}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the check result or rethrows the failure.
        ''' </summary>
        Public Function EndSSOCustomerDoesVendorCustomerExist(ByVal asyncResult As System.IAsyncResult) As SSOVendorCustomerResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOVendorCustomerResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerDoesVendorCustomerExistAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal username As String)
            Me.SSOCustomerDoesVendorCustomerExistAsync(vendorUsername, vendorPassword, username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerDoesVendorCustomerExistCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerDoesVendorCustomerExistAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal username As String, ByVal userState As Object)
            If (Me.SSOCustomerDoesVendorCustomerExistOperationCompleted Is Nothing) Then
                Me.SSOCustomerDoesVendorCustomerExistOperationCompleted = AddressOf Me.OnSSOCustomerDoesVendorCustomerExistOperationCompleted
            End If
            ' The lower-case username parameter is what fills the third array slot.
            Me.InvokeAsync("SSOCustomerDoesVendorCustomerExist", New Object() {vendorUsername, vendorPassword, username}, Me.SSOCustomerDoesVendorCustomerExistOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous check ends.
        ''' </summary>
        Private Sub OnSSOCustomerDoesVendorCustomerExistOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerDoesVendorCustomerExistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOCustomerDoesVendorCustomerExistCompletedEventArgs.
                RaiseEvent SSOCustomerDoesVendorCustomerExistCompleted(Me, New SSOCustomerDoesVendorCustomerExistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends customerUserName and customerPassword and returns
        ''' CustomerAuthenticateAndGetCustomerIdResult, the class shared by all three
        ''' CustomerAuthenticateAndGet operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/CustomerAuthenticateAndGetId", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerAuthenticateAndGetId(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String) As CustomerAuthenticateAndGetCustomerIdResult
            ' User name before password, as declared.
            Dim results() As Object = Me.Invoke("CustomerAuthenticateAndGetId", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword})
            ' A change to CustomerAuthenticateAndGetCustomerIdResult affects this operation and
            ' its two siblings.
            Return CType(results(0),CustomerAuthenticateAndGetCustomerIdResult)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking.
        ''' </summary>
        Public Function BeginCustomerAuthenticateAndGetId(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CustomerAuthenticateAndGetId", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginCustomerAuthenticateAndGetId.
        ''' </summary>
        Public Function EndCustomerAuthenticateAndGetId(ByVal asyncResult As System.IAsyncResult) As CustomerAuthenticateAndGetCustomerIdResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CustomerAuthenticateAndGetCustomerIdResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CustomerAuthenticateAndGetIdAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String)
            Me.CustomerAuthenticateAndGetIdAsync(vendorUsername, vendorPassword, customerUserName, customerPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through CustomerAuthenticateAndGetIdCompleted.
        ''' </summary>
        Public Overloads Sub CustomerAuthenticateAndGetIdAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal userState As Object)
            If (Me.CustomerAuthenticateAndGetIdOperationCompleted Is Nothing) Then
                Me.CustomerAuthenticateAndGetIdOperationCompleted = AddressOf Me.OnCustomerAuthenticateAndGetIdOperationCompleted
            End If
            ' The same four values as the blocking call.
            Me.InvokeAsync("CustomerAuthenticateAndGetId", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword}, Me.CustomerAuthenticateAndGetIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous outcome.
        ''' </summary>
        Private Sub OnCustomerAuthenticateAndGetIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.CustomerAuthenticateAndGetIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive CustomerAuthenticateAndGetIdCompletedEventArgs.
                RaiseEvent CustomerAuthenticateAndGetIdCompleted(Me, New CustomerAuthenticateAndGetIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds a fifth string, calledFrom, after the customer credentials; otherwise the request
        ''' matches CustomerAuthenticateAndGetId, and the result class is the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/CustomerAuthenticateAndGetCustomerInfo", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerAuthenticateAndGetCustomerInfo(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal calledFrom As String) As CustomerAuthenticateAndGetCustomerIdResult
            ' calledFrom is the last array entry, matching its position in the parameter list.
            Dim results() As Object = Me.Invoke("CustomerAuthenticateAndGetCustomerInfo", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword, calledFrom})
            ' Cast to the shared CustomerAuthenticateAndGetCustomerIdResult.
            Return CType(results(0),CustomerAuthenticateAndGetCustomerIdResult)
        End Function
        
        ''' <summary>
        ''' Same five values, then callback and asyncState.
        ''' </summary>
        Public Function BeginCustomerAuthenticateAndGetCustomerInfo(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal calledFrom As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CustomerAuthenticateAndGetCustomerInfo", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword, calledFrom}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by
        ''' BeginCustomerAuthenticateAndGetCustomerInfo.
        ''' </summary>
        Public Function EndCustomerAuthenticateAndGetCustomerInfo(ByVal asyncResult As System.IAsyncResult) As CustomerAuthenticateAndGetCustomerIdResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CustomerAuthenticateAndGetCustomerIdResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CustomerAuthenticateAndGetCustomerInfoAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal calledFrom As String)
            Me.CustomerAuthenticateAndGetCustomerInfoAsync(vendorUsername, vendorPassword, customerUserName, customerPassword, calledFrom, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through CustomerAuthenticateAndGetCustomerInfoCompleted.
        ''' </summary>
        Public Overloads Sub CustomerAuthenticateAndGetCustomerInfoAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal calledFrom As String, ByVal userState As Object)
            If (Me.CustomerAuthenticateAndGetCustomerInfoOperationCompleted Is Nothing) Then
                Me.CustomerAuthenticateAndGetCustomerInfoOperationCompleted = AddressOf Me.OnCustomerAuthenticateAndGetCustomerInfoOperationCompleted
            End If
            ' The five-value array must match the blocking method's order.
            Me.InvokeAsync("CustomerAuthenticateAndGetCustomerInfo", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword, calledFrom}, Me.CustomerAuthenticateAndGetCustomerInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous request ends.
        ''' </summary>
        Private Sub OnCustomerAuthenticateAndGetCustomerInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CustomerAuthenticateAndGetCustomerInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get CustomerAuthenticateAndGetCustomerInfoCompletedEventArgs.
                RaiseEvent CustomerAuthenticateAndGetCustomerInfoCompleted(Me, New CustomerAuthenticateAndGetCustomerInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four inputs as CustomerAuthenticateAndGetId and the same result class; only the
        ''' operation name and SOAPAction differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/CustomerAuthenticateAndGetVendorCustomerId", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerAuthenticateAndGetVendorCustomerId(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String) As CustomerAuthenticateAndGetCustomerIdResult
            ' Customer user name, then customer password, after the vendor credentials.
            Dim results() As Object = Me.Invoke("CustomerAuthenticateAndGetVendorCustomerId", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword})
            ' Returns Nothing if the reply has no return element.
            Return CType(results(0),CustomerAuthenticateAndGetCustomerIdResult)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking.
        ''' </summary>
        Public Function BeginCustomerAuthenticateAndGetVendorCustomerId(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CustomerAuthenticateAndGetVendorCustomerId", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginCustomerAuthenticateAndGetVendorCustomerId.
        ''' </summary>
        Public Function EndCustomerAuthenticateAndGetVendorCustomerId(ByVal asyncResult As System.IAsyncResult) As CustomerAuthenticateAndGetCustomerIdResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CustomerAuthenticateAndGetCustomerIdResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CustomerAuthenticateAndGetVendorCustomerIdAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String)
            Me.CustomerAuthenticateAndGetVendorCustomerIdAsync(vendorUsername, vendorPassword, customerUserName, customerPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through CustomerAuthenticateAndGetVendorCustomerIdCompleted.
        ''' </summary>
        Public Overloads Sub CustomerAuthenticateAndGetVendorCustomerIdAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerUserName As String, ByVal customerPassword As String, ByVal userState As Object)
            If (Me.CustomerAuthenticateAndGetVendorCustomerIdOperationCompleted Is Nothing) Then
                Me.CustomerAuthenticateAndGetVendorCustomerIdOperationCompleted = AddressOf Me.OnCustomerAuthenticateAndGetVendorCustomerIdOperationCompleted
            End If
            ' Sends the same four values as the blocking call.
            Me.InvokeAsync("CustomerAuthenticateAndGetVendorCustomerId", New Object() {vendorUsername, vendorPassword, customerUserName, customerPassword}, Me.CustomerAuthenticateAndGetVendorCustomerIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous outcome.
        ''' </summary>
        Private Sub OnCustomerAuthenticateAndGetVendorCustomerIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.CustomerAuthenticateAndGetVendorCustomerIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, not thrown.
                RaiseEvent CustomerAuthenticateAndGetVendorCustomerIdCompleted(Me, New CustomerAuthenticateAndGetVendorCustomerIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends old address, new address, then CalnenixCustomerId. All three are strings, so an
        ''' argument-order mistake compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdateEmailByCalnenixID", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdateEmailByCalnenixID(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String, ByVal CalnenixCustomerId As String) As SSOCustomerUpdateResult
            ' Five elements go out, so the server receives both the old address and the
            ' identifier.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdateEmailByCalnenixID", New Object() {vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress, CalnenixCustomerId})
            ' Cast to the shared SSOCustomerUpdateResult.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Same five values, then callback and asyncState.
        ''' </summary>
        Public Function BeginSSOCustomerUpdateEmailByCalnenixID(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String, ByVal CalnenixCustomerId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdateEmailByCalnenixID", New Object() {vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress, CalnenixCustomerId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by BeginSSOCustomerUpdateEmailByCalnenixID.
        ''' </summary>
        Public Function EndSSOCustomerUpdateEmailByCalnenixID(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateEmailByCalnenixIDAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String, ByVal CalnenixCustomerId As String)
            Me.SSOCustomerUpdateEmailByCalnenixIDAsync(vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress, CalnenixCustomerId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdateEmailByCalnenixIDCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateEmailByCalnenixIDAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal oldEmailAddress As String, ByVal newEmailAddress As String, ByVal CalnenixCustomerId As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdateEmailByCalnenixIDOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdateEmailByCalnenixIDOperationCompleted = AddressOf Me.OnSSOCustomerUpdateEmailByCalnenixIDOperationCompleted
            End If
            ' The array keeps old address, new address, identifier, in that order.
            Me.InvokeAsync("SSOCustomerUpdateEmailByCalnenixID", New Object() {vendorUsername, vendorPassword, oldEmailAddress, newEmailAddress, CalnenixCustomerId}, Me.SSOCustomerUpdateEmailByCalnenixIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous update ends.
        ''' </summary>
        Private Sub OnSSOCustomerUpdateEmailByCalnenixIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdateEmailByCalnenixIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOCustomerUpdateEmailByCalnenixIDCompletedEventArgs.
                RaiseEvent SSOCustomerUpdateEmailByCalnenixIDCompleted(Me, New SSOCustomerUpdateEmailByCalnenixIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No old address is sent here: newEmailAddress goes third and UserName fourth, the new
        ''' value before the key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdateEmailByUserName", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdateEmailByUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newEmailAddress As String, ByVal UserName As String) As SSOCustomerUpdateResult
            ' Both values are strings, so their order is not checked by the compiler.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdateEmailByUserName", New Object() {vendorUsername, vendorPassword, newEmailAddress, UserName})
            ' Returns the shared update result, or Nothing for a missing return element.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Starts the update without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerUpdateEmailByUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newEmailAddress As String, ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdateEmailByUserName", New Object() {vendorUsername, vendorPassword, newEmailAddress, UserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSOCustomerUpdateEmailByUserName.
        ''' </summary>
        Public Function EndSSOCustomerUpdateEmailByUserName(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateEmailByUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newEmailAddress As String, ByVal UserName As String)
            Me.SSOCustomerUpdateEmailByUserNameAsync(vendorUsername, vendorPassword, newEmailAddress, UserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdateEmailByUserNameCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateEmailByUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newEmailAddress As String, ByVal UserName As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdateEmailByUserNameOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdateEmailByUserNameOperationCompleted = AddressOf Me.OnSSOCustomerUpdateEmailByUserNameOperationCompleted
            End If
            ' The new address is the third entry, the user name the fourth.
            Me.InvokeAsync("SSOCustomerUpdateEmailByUserName", New Object() {vendorUsername, vendorPassword, newEmailAddress, UserName}, Me.SSOCustomerUpdateEmailByUserNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous outcome.
        ''' </summary>
        Private Sub OnSSOCustomerUpdateEmailByUserNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdateEmailByUserNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive SSOCustomerUpdateEmailByUserNameCompletedEventArgs.
                RaiseEvent SSOCustomerUpdateEmailByUserNameCompleted(Me, New SSOCustomerUpdateEmailByUserNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' newUserName comes before CalnenixCustomerId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdateUserNameByCalnenixID", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdateUserNameByCalnenixID(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newUserName As String, ByVal CalnenixCustomerId As String) As SSOCustomerUpdateResult
            ' Sends the vendor credentials, then the new user name, then the identifier.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdateUserNameByCalnenixID", New Object() {vendorUsername, vendorPassword, newUserName, CalnenixCustomerId})
            ' Cast to the shared SSOCustomerUpdateResult.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Starts the update without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerUpdateUserNameByCalnenixID(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newUserName As String, ByVal CalnenixCustomerId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdateUserNameByCalnenixID", New Object() {vendorUsername, vendorPassword, newUserName, CalnenixCustomerId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by
        ''' BeginSSOCustomerUpdateUserNameByCalnenixID.
        ''' </summary>
        Public Function EndSSOCustomerUpdateUserNameByCalnenixID(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateUserNameByCalnenixIDAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newUserName As String, ByVal CalnenixCustomerId As String)
            Me.SSOCustomerUpdateUserNameByCalnenixIDAsync(vendorUsername, vendorPassword, newUserName, CalnenixCustomerId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdateUserNameByCalnenixIDCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdateUserNameByCalnenixIDAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal newUserName As String, ByVal CalnenixCustomerId As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdateUserNameByCalnenixIDOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdateUserNameByCalnenixIDOperationCompleted = AddressOf Me.OnSSOCustomerUpdateUserNameByCalnenixIDOperationCompleted
            End If
            ' Same four values as the blocking call.
            Me.InvokeAsync("SSOCustomerUpdateUserNameByCalnenixID", New Object() {vendorUsername, vendorPassword, newUserName, CalnenixCustomerId}, Me.SSOCustomerUpdateUserNameByCalnenixIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous update ends.
        ''' </summary>
        Private Sub OnSSOCustomerUpdateUserNameByCalnenixIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdateUserNameByCalnenixIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOCustomerUpdateUserNameByCalnenixIDCompletedEventArgs.
                RaiseEvent SSOCustomerUpdateUserNameByCalnenixIDCompleted(Me, New SSOCustomerUpdateUserNameByCalnenixIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CalnenixCustomerId comes before newPassword, which is the reverse of
        ''' SSOCustomerUpdateUserNameByCalnenixID, where the new value comes first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdatePasswordByCalnenixID", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdatePasswordByCalnenixID(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String, ByVal newPassword As String) As SSOCustomerUpdateResult
            ' Identifier third, new password fourth.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdatePasswordByCalnenixID", New Object() {vendorUsername, vendorPassword, CalnenixCustomerId, newPassword})
            ' Returns the shared update result, or Nothing when the reply lacks a return element.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Starts the update without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerUpdatePasswordByCalnenixID(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String, ByVal newPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdatePasswordByCalnenixID", New Object() {vendorUsername, vendorPassword, CalnenixCustomerId, newPassword}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSOCustomerUpdatePasswordByCalnenixID.
        ''' </summary>
        Public Function EndSSOCustomerUpdatePasswordByCalnenixID(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdatePasswordByCalnenixIDAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String, ByVal newPassword As String)
            Me.SSOCustomerUpdatePasswordByCalnenixIDAsync(vendorUsername, vendorPassword, CalnenixCustomerId, newPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdatePasswordByCalnenixIDCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdatePasswordByCalnenixIDAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String, ByVal newPassword As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdatePasswordByCalnenixIDOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdatePasswordByCalnenixIDOperationCompleted = AddressOf Me.OnSSOCustomerUpdatePasswordByCalnenixIDOperationCompleted
            End If
            ' The array keeps the identifier before the new password.
            Me.InvokeAsync("SSOCustomerUpdatePasswordByCalnenixID", New Object() {vendorUsername, vendorPassword, CalnenixCustomerId, newPassword}, Me.SSOCustomerUpdatePasswordByCalnenixIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous outcome.
        ''' </summary>
        Private Sub OnSSOCustomerUpdatePasswordByCalnenixIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdatePasswordByCalnenixIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the handler unchanged.
                RaiseEvent SSOCustomerUpdatePasswordByCalnenixIDCompleted(Me, New SSOCustomerUpdatePasswordByCalnenixIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UserName goes before newPassword, the reverse of SSOCustomerUpdateEmailByUserName, where
        ''' the new value comes first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerUpdatePasswordByUserName", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerUpdatePasswordByUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal newPassword As String) As SSOCustomerUpdateResult
            ' Four strings in declared order.
            Dim results() As Object = Me.Invoke("SSOCustomerUpdatePasswordByUserName", New Object() {vendorUsername, vendorPassword, UserName, newPassword})
            ' Cast to the shared SSOCustomerUpdateResult.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Starts the update without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerUpdatePasswordByUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal newPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerUpdatePasswordByUserName", New Object() {vendorUsername, vendorPassword, UserName, newPassword}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by BeginSSOCustomerUpdatePasswordByUserName.
        ''' </summary>
        Public Function EndSSOCustomerUpdatePasswordByUserName(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdatePasswordByUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal newPassword As String)
            Me.SSOCustomerUpdatePasswordByUserNameAsync(vendorUsername, vendorPassword, UserName, newPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerUpdatePasswordByUserNameCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerUpdatePasswordByUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal newPassword As String, ByVal userState As Object)
            If (Me.SSOCustomerUpdatePasswordByUserNameOperationCompleted Is Nothing) Then
                Me.SSOCustomerUpdatePasswordByUserNameOperationCompleted = AddressOf Me.OnSSOCustomerUpdatePasswordByUserNameOperationCompleted
            End If
            ' User name third, new password fourth, as in the blocking call.
            Me.InvokeAsync("SSOCustomerUpdatePasswordByUserName", New Object() {vendorUsername, vendorPassword, UserName, newPassword}, Me.SSOCustomerUpdatePasswordByUserNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous update ends.
        ''' </summary>
        Private Sub OnSSOCustomerUpdatePasswordByUserNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerUpdatePasswordByUserNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOCustomerUpdatePasswordByUserNameCompletedEventArgs.
                RaiseEvent SSOCustomerUpdatePasswordByUserNameCompleted(Me, New SSOCustomerUpdatePasswordByUserNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends emailAddress, vendorIdentifier and vendorToken after the vendor credentials and
        ''' returns a plain Boolean rather than a result class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOSendPasswordReset", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOSendPasswordReset(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String) As Boolean
            ' Five strings, in declared order.
            Dim results() As Object = Me.Invoke("SSOSendPasswordReset", New Object() {vendorUsername, vendorPassword, emailAddress, vendorIdentifier, vendorToken})
            ' CType of Nothing to Boolean gives False, so a reply without a return element reads
            ' the same as an explicit false.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking.
        ''' </summary>
        Public Function BeginSSOSendPasswordReset(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOSendPasswordReset", New Object() {vendorUsername, vendorPassword, emailAddress, vendorIdentifier, vendorToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Boolean reply or rethrows the failure; a missing value again turns into
        ''' False.
        ''' </summary>
        Public Function EndSSOSendPasswordReset(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOSendPasswordResetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String)
            Me.SSOSendPasswordResetAsync(vendorUsername, vendorPassword, emailAddress, vendorIdentifier, vendorToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOSendPasswordResetCompleted.
        ''' </summary>
        Public Overloads Sub SSOSendPasswordResetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String, ByVal userState As Object)
            If (Me.SSOSendPasswordResetOperationCompleted Is Nothing) Then
                Me.SSOSendPasswordResetOperationCompleted = AddressOf Me.OnSSOSendPasswordResetOperationCompleted
            End If
            ' Same five values as the blocking call.
            Me.InvokeAsync("SSOSendPasswordReset", New Object() {vendorUsername, vendorPassword, emailAddress, vendorIdentifier, vendorToken}, Me.SSOSendPasswordResetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous outcome.
        ''' </summary>
        Private Sub OnSSOSendPasswordResetOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOSendPasswordResetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive SSOSendPasswordResetCompletedEventArgs.
                RaiseEvent SSOSendPasswordResetCompleted(Me, New SSOSendPasswordResetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as SSOSendPasswordReset with UserName added as the third element, ahead of
        ''' emailAddress; the reply is again a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOSendPasswordResetByUserName", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOSendPasswordResetByUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String) As Boolean
            ' Six strings: credentials, user name, address, identifier, token.
            Dim results() As Object = Me.Invoke("SSOSendPasswordResetByUserName", New Object() {vendorUsername, vendorPassword, UserName, emailAddress, vendorIdentifier, vendorToken})
            ' A missing return element is converted to False by CType.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same six values, then callback and asyncState.
        ''' </summary>
        Public Function BeginSSOSendPasswordResetByUserName(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOSendPasswordResetByUserName", New Object() {vendorUsername, vendorPassword, UserName, emailAddress, vendorIdentifier, vendorToken}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by BeginSSOSendPasswordResetByUserName.
        ''' </summary>
        Public Function EndSSOSendPasswordResetByUserName(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOSendPasswordResetByUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String)
            Me.SSOSendPasswordResetByUserNameAsync(vendorUsername, vendorPassword, UserName, emailAddress, vendorIdentifier, vendorToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOSendPasswordResetByUserNameCompleted.
        ''' </summary>
        Public Overloads Sub SSOSendPasswordResetByUserNameAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal emailAddress As String, ByVal vendorIdentifier As String, ByVal vendorToken As String, ByVal userState As Object)
            If (Me.SSOSendPasswordResetByUserNameOperationCompleted Is Nothing) Then
                Me.SSOSendPasswordResetByUserNameOperationCompleted = AddressOf Me.OnSSOSendPasswordResetByUserNameOperationCompleted
            End If
            ' The six-value array must match the blocking method's parameter order.
            Me.InvokeAsync("SSOSendPasswordResetByUserName", New Object() {vendorUsername, vendorPassword, UserName, emailAddress, vendorIdentifier, vendorToken}, Me.SSOSendPasswordResetByUserNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous request ends.
        ''' </summary>
        Private Sub OnSSOSendPasswordResetByUserNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOSendPasswordResetByUserNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get SSOSendPasswordResetByUserNameCompletedEventArgs.
                RaiseEvent SSOSendPasswordResetByUserNameCompleted(Me, New SSOSendPasswordResetByUserNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One operation covers both directions: DisableFlagValue is sent as an XML boolean after
        ''' UserName, and the reply uses the shared SSOCustomerUpdateResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOEnableDisableCustomerAccount", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOEnableDisableCustomerAccount(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal DisableFlagValue As Boolean) As SSOCustomerUpdateResult
            ' The Boolean is boxed into the object array along with the three strings.
            Dim results() As Object = Me.Invoke("SSOEnableDisableCustomerAccount", New Object() {vendorUsername, vendorPassword, UserName, DisableFlagValue})
            ' Returns Nothing if the reply has no return element.
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking.
        ''' </summary>
        Public Function BeginSSOEnableDisableCustomerAccount(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal DisableFlagValue As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOEnableDisableCustomerAccount", New Object() {vendorUsername, vendorPassword, UserName, DisableFlagValue}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSSOEnableDisableCustomerAccount.
        ''' </summary>
        Public Function EndSSOEnableDisableCustomerAccount(ByVal asyncResult As System.IAsyncResult) As SSOCustomerUpdateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SSOCustomerUpdateResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOEnableDisableCustomerAccountAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal DisableFlagValue As Boolean)
            Me.SSOEnableDisableCustomerAccountAsync(vendorUsername, vendorPassword, UserName, DisableFlagValue, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOEnableDisableCustomerAccountCompleted.
        ''' </summary>
        Public Overloads Sub SSOEnableDisableCustomerAccountAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal UserName As String, ByVal DisableFlagValue As Boolean, ByVal userState As Object)
            If (Me.SSOEnableDisableCustomerAccountOperationCompleted Is Nothing) Then
                Me.SSOEnableDisableCustomerAccountOperationCompleted = AddressOf Me.OnSSOEnableDisableCustomerAccountOperationCompleted
            End If
            ' Same four values as the blocking call.
            Me.InvokeAsync("SSOEnableDisableCustomerAccount", New Object() {vendorUsername, vendorPassword, UserName, DisableFlagValue}, Me.SSOEnableDisableCustomerAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the asynchronous outcome.
        ''' </summary>
        Private Sub OnSSOEnableDisableCustomerAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOEnableDisableCustomerAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed to the handler, not thrown.
                RaiseEvent SSOEnableDisableCustomerAccountCompleted(Me, New SSOEnableDisableCustomerAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation returning a String: the vendor credentials and the candidate password
        ''' are sent, and the reply text is returned as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/webservice/SSOCustomerPasswordIsStrong", RequestNamespace:="http://TIMSSSSO/webservice", ResponseNamespace:="http://TIMSSSSO/webservice", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SSOCustomerPasswordIsStrong(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal Password As String) As String
            ' Password is the third element, with that capitalization.
            Dim results() As Object = Me.Invoke("SSOCustomerPasswordIsStrong", New Object() {vendorUsername, vendorPassword, Password})
            ' CType of Nothing to String stays Nothing, so a missing return element yields
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the check without blocking.
        ''' </summary>
        Public Function BeginSSOCustomerPasswordIsStrong(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SSOCustomerPasswordIsStrong", New Object() {vendorUsername, vendorPassword, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply text or rethrows the failure.
        ''' </summary>
        Public Function EndSSOCustomerPasswordIsStrong(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SSOCustomerPasswordIsStrongAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal Password As String)
            Me.SSOCustomerPasswordIsStrongAsync(vendorUsername, vendorPassword, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through SSOCustomerPasswordIsStrongCompleted.
        ''' </summary>
        Public Overloads Sub SSOCustomerPasswordIsStrongAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal Password As String, ByVal userState As Object)
            If (Me.SSOCustomerPasswordIsStrongOperationCompleted Is Nothing) Then
                Me.SSOCustomerPasswordIsStrongOperationCompleted = AddressOf Me.OnSSOCustomerPasswordIsStrongOperationCompleted
            End If
            ' Same three values as the blocking call.
            Me.InvokeAsync("SSOCustomerPasswordIsStrong", New Object() {vendorUsername, vendorPassword, Password}, Me.SSOCustomerPasswordIsStrongOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous check ends.
        ''' </summary>
        Private Sub OnSSOCustomerPasswordIsStrongOperationCompleted(ByVal arg As Object)
            If (Not (Me.SSOCustomerPasswordIsStrongCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive SSOCustomerPasswordIsStrongCompletedEventArgs.
                RaiseEvent SSOCustomerPasswordIsStrongCompleted(Me, New SSOCustomerPasswordIsStrongCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Exposes the base cancellation under this class. It affects only calls started with an
        ''' XxxAsync method under the given userState, whose completion event then reports
        ''' Cancelled; blocking calls and Begin/End calls are untouched.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Judges only the URL text: true when the host is localhost in any letter case and the
        ''' port is 1024 or more. The url parameter hides the Url property inside this function.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL returns false before parsing, since System.Uri rejects null input.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Relative or malformed text throws UriFormatException here; nothing catches it, so it
            ' propagates to the Url setter or constructor that asked.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Examples: host localhost on port 8080 gives true; localhost with no port on http
            ' reports 80 and gives false; a loopback IP literal gives false because only the host
            ' text is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
