' Calls a SOAP web service for four lookups: a customer's roles by token or by customer id, the
' customers holding a role, and a vendor's roles. Each lookup sends the vendor username and
' password. Every operation comes in three forms built on the base protocol class: a blocking
' call, a Begin/End pair, and an event-based Async call whose completion is wrapped in a typed
' args object and raised through a matching event. The endpoint comes from an application setting.
' The Url and UseDefaultCredentials properties share one flag, so default credentials switched on
' for a local high-port endpoint are switched off again when the address moves elsewhere. The
' remaining classes are the XML-serialized response shapes, each pairing a result array with an
' Errors string array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IMSWebService
    
    <System.Web.Services.WebServiceBindingAttribute(Name:="IMServiceSoap", [Namespace]:="http://TIMSSSSO/imswebservice/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0")>  _
    Partial Public Class IMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for IMSCustomerRoleGetAsync, created on first use and reused by
        ''' every later call. The next three fields do the same for their own operations.
        ''' </summary>
        Private IMSCustomerRoleGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IMSCustomerRoleGetByCalnenixCustomerIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IMSRoleCustomersGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IMSVendorRolesGetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential setting counts as a deliberate choice. While it is False, the
        ''' Url setter may turn default credentials off again. Only the constructor leaves it False,
        ''' and only when it enabled default credentials itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. MyBase.Url is still Nothing at this point, so
            ' the setter's locality check on the old address is False and credentials stay as they
            ' are.
            Me.Url = My.MySettings.Default.CALNENIX_Shared_IMSWebService_IMService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other address counts as an explicit choice, so later Url changes never touch
                ' the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can undo the automatic credential
        ''' choice made in the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned last because the check above reads the old address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a caller made an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Nothing outside the constructor clears this flag, so any caller assignment
                ' freezes the credential setting against later Url changes.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event IMSCustomerRoleGetCompleted As IMSCustomerRoleGetCompletedEventHandler
        
        '''<remarks/>
        Public Event IMSCustomerRoleGetByCalnenixCustomerIdCompleted As IMSCustomerRoleGetByCalnenixCustomerIdCompletedEventHandler
        
        '''<remarks/>
        Public Event IMSRoleCustomersGetCompleted As IMSRoleCustomersGetCompletedEventHandler
        
        '''<remarks/>
        Public Event IMSVendorRolesGetCompleted As IMSVendorRolesGetCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/imswebservice/IMSCustomerRoleGet", RequestNamespace:="http://TIMSSSSO/imswebservice/", ResponseNamespace:="http://TIMSSSSO/imswebservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IMSCustomerRoleGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String) As IMSCustomerRoleGetResult
            ' Blocking call. Invoke serializes the argument array, in the order shown, as the
            ' wrapped request and returns the response parts. Element 0 is the wrapped result
            ' object.
            Dim results() As Object = Me.Invoke("IMSCustomerRoleGet", New Object() {vendorUsername, vendorPassword, customerToken})
            Return CType(results(0),IMSCustomerRoleGetResult)
        End Function
        
        '''<remarks/>
        Public Function BeginIMSCustomerRoleGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns without waiting. The callback and asyncState go to the base class, and the
            ' returned IAsyncResult must later be passed to EndIMSCustomerRoleGet.
            Return Me.BeginInvoke("IMSCustomerRoleGet", New Object() {vendorUsername, vendorPassword, customerToken}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIMSCustomerRoleGet(ByVal asyncResult As System.IAsyncResult) As IMSCustomerRoleGetResult
            ' EndInvoke waits if the call has not finished yet and throws any failure it met, so
            ' the cast only runs on a received response.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),IMSCustomerRoleGetResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IMSCustomerRoleGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String)
            ' Passes Nothing as userState, so completions of calls started this way cannot be told
            ' apart by UserState.
            Me.IMSCustomerRoleGetAsync(vendorUsername, vendorPassword, customerToken, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IMSCustomerRoleGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal customerToken As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate per proxy instance for this operation instead of
            ' allocating one per call.
            If (Me.IMSCustomerRoleGetOperationCompleted Is Nothing) Then
                Me.IMSCustomerRoleGetOperationCompleted = AddressOf Me.OnIMSCustomerRoleGetOperationCompleted
            End If
            ' Returns at once. The base class later hands the callback an InvokeCompletedEventArgs
            ' holding results, error, cancel flag and userState, which
            ' OnIMSCustomerRoleGetOperationCompleted unpacks.
            Me.InvokeAsync("IMSCustomerRoleGet", New Object() {vendorUsername, vendorPassword, customerToken}, Me.IMSCustomerRoleGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnIMSCustomerRoleGetOperationCompleted(ByVal arg As Object)
            ' IMSCustomerRoleGetCompletedEvent is the implicit delegate field behind the event.
            ' With no subscribers the completion is dropped and no args object is built.
            If (Not (Me.IMSCustomerRoleGetCompletedEvent) Is Nothing) Then
                ' The cast relies on the argument coming from InvokeAsync. Any other object type
                ' would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error is not thrown here. Subscribers meet it only when they read Result or
                ' inspect Error.
                RaiseEvent IMSCustomerRoleGetCompleted(Me, New IMSCustomerRoleGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/imswebservice/IMSCustomerRoleGetByCalnenixCustomerId", RequestNamespace:="http://TIMSSSSO/imswebservice/", ResponseNamespace:="http://TIMSSSSO/imswebservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IMSCustomerRoleGetByCalnenixCustomerId(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String) As IMSCustomerRoleGetResult
            ' Same request shape as IMSCustomerRoleGet, but keyed by customer id instead of a
            ' token. It returns IMSCustomerRoleGetResult as well, so both lookups yield the same
            ' roles-and-errors structure.
            Dim results() As Object = Me.Invoke("IMSCustomerRoleGetByCalnenixCustomerId", New Object() {vendorUsername, vendorPassword, CalnenixCustomerId})
            Return CType(results(0),IMSCustomerRoleGetResult)
        End Function
        
        '''<remarks/>
        Public Function BeginIMSCustomerRoleGetByCalnenixCustomerId(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must be that of the blocking method, because the base class looks up
            ' that method's SOAP attribute to shape the message.
            Return Me.BeginInvoke("IMSCustomerRoleGetByCalnenixCustomerId", New Object() {vendorUsername, vendorPassword, CalnenixCustomerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIMSCustomerRoleGetByCalnenixCustomerId(ByVal asyncResult As System.IAsyncResult) As IMSCustomerRoleGetResult
            ' Cast to the same result type as the token lookup. A failure in the call surfaces
            ' from EndInvoke before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),IMSCustomerRoleGetResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IMSCustomerRoleGetByCalnenixCustomerIdAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String)
            Me.IMSCustomerRoleGetByCalnenixCustomerIdAsync(vendorUsername, vendorPassword, CalnenixCustomerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IMSCustomerRoleGetByCalnenixCustomerIdAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal CalnenixCustomerId As String, ByVal userState As Object)
            ' This callback field is separate from the token lookup's, so completions of this
            ' operation raise only their own event.
            If (Me.IMSCustomerRoleGetByCalnenixCustomerIdOperationCompleted Is Nothing) Then
                Me.IMSCustomerRoleGetByCalnenixCustomerIdOperationCompleted = AddressOf Me.OnIMSCustomerRoleGetByCalnenixCustomerIdOperationCompleted
            End If
            Me.InvokeAsync("IMSCustomerRoleGetByCalnenixCustomerId", New Object() {vendorUsername, vendorPassword, CalnenixCustomerId}, Me.IMSCustomerRoleGetByCalnenixCustomerIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnIMSCustomerRoleGetByCalnenixCustomerIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.IMSCustomerRoleGetByCalnenixCustomerIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses its own args type even though Result has the same type as the token
                ' lookup's, so handlers for the two events are not interchangeable by signature.
                RaiseEvent IMSCustomerRoleGetByCalnenixCustomerIdCompleted(Me, New IMSCustomerRoleGetByCalnenixCustomerIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/imswebservice/IMSRoleCustomersGet", RequestNamespace:="http://TIMSSSSO/imswebservice/", ResponseNamespace:="http://TIMSSSSO/imswebservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IMSRoleCustomersGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal RoleId As String) As IMSRoleCustomersGetResult
            ' RoleId travels as a string. The response lists the customers that hold that role,
            ' along with any service errors.
            Dim results() As Object = Me.Invoke("IMSRoleCustomersGet", New Object() {vendorUsername, vendorPassword, RoleId})
            Return CType(results(0),IMSRoleCustomersGetResult)
        End Function
        
        '''<remarks/>
        Public Function BeginIMSRoleCustomersGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal RoleId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin/End pair for the role lookup; pass the IAsyncResult from here to
            ' EndIMSRoleCustomersGet and to no other End method.
            Return Me.BeginInvoke("IMSRoleCustomersGet", New Object() {vendorUsername, vendorPassword, RoleId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIMSRoleCustomersGet(ByVal asyncResult As System.IAsyncResult) As IMSRoleCustomersGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),IMSRoleCustomersGetResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IMSRoleCustomersGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal RoleId As String)
            Me.IMSRoleCustomersGetAsync(vendorUsername, vendorPassword, RoleId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IMSRoleCustomersGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal RoleId As String, ByVal userState As Object)
            ' Created once on first use, like the other operations' callbacks. Calls issued later
            ' reuse the same delegate.
            If (Me.IMSRoleCustomersGetOperationCompleted Is Nothing) Then
                Me.IMSRoleCustomersGetOperationCompleted = AddressOf Me.OnIMSRoleCustomersGetOperationCompleted
            End If
            ' Each call builds a fresh argument array, so overlapping calls do not share parameter
            ' storage.
            Me.InvokeAsync("IMSRoleCustomersGet", New Object() {vendorUsername, vendorPassword, RoleId}, Me.IMSRoleCustomersGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnIMSRoleCustomersGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.IMSRoleCustomersGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion into IMSRoleCustomersGetCompletedEventArgs, whose
                ' Result is typed as IMSRoleCustomersGetResult.
                RaiseEvent IMSRoleCustomersGetCompleted(Me, New IMSRoleCustomersGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://TIMSSSSO/imswebservice/IMSVendorRolesGet", RequestNamespace:="http://TIMSSSSO/imswebservice/", ResponseNamespace:="http://TIMSSSSO/imswebservice/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IMSVendorRolesGet(ByVal vendorUsername As String, ByVal vendorPassword As String) As IMSVendorRolesGetResult
            ' Sends only the vendor credentials. The argument array has two entries, matching the
            ' two wrapped request elements.
            Dim results() As Object = Me.Invoke("IMSVendorRolesGet", New Object() {vendorUsername, vendorPassword})
            Return CType(results(0),IMSVendorRolesGetResult)
        End Function
        
        '''<remarks/>
        Public Function BeginIMSVendorRolesGet(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin/End pair for the vendor lookup. Its IAsyncResult belongs with
            ' EndIMSVendorRolesGet.
            Return Me.BeginInvoke("IMSVendorRolesGet", New Object() {vendorUsername, vendorPassword}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIMSVendorRolesGet(ByVal asyncResult As System.IAsyncResult) As IMSVendorRolesGetResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),IMSVendorRolesGetResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IMSVendorRolesGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String)
            ' Same Nothing userState default as the other single-call overloads.
            Me.IMSVendorRolesGetAsync(vendorUsername, vendorPassword, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IMSVendorRolesGetAsync(ByVal vendorUsername As String, ByVal vendorPassword As String, ByVal userState As Object)
            If (Me.IMSVendorRolesGetOperationCompleted Is Nothing) Then
                Me.IMSVendorRolesGetOperationCompleted = AddressOf Me.OnIMSVendorRolesGetOperationCompleted
            End If
            ' Two-element argument array here as well, matching the blocking form.
            Me.InvokeAsync("IMSVendorRolesGet", New Object() {vendorUsername, vendorPassword}, Me.IMSVendorRolesGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnIMSVendorRolesGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.IMSVendorRolesGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when at least one handler is attached, as in the other completion
                ' handlers.
                RaiseEvent IMSVendorRolesGetCompleted(Me, New IMSVendorRolesGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows the base method only to expose it on this type. It cancels the pending Async
            ' call started with this userState, whose args then report Cancelled, and Result
            ' throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as a local development endpoint only when the host is localhost in any
        ''' letter case and the port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty reference returns False before the Uri constructor sees the
            ' value.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' which reaches whoever set Url or built the proxy.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/imswebservice/")>  _
    Partial Public Class IMSCustomerRoleGetResult
        
        ''' <summary>
        ''' Roles found for the customer. IsNullable False on the array items means a Nothing entry
        ''' is left out when serializing rather than written as a nil element.
        ''' </summary>
        Private customerRolesField() As Role
        
        ''' <summary>
        ''' Error messages from the service, carried beside the data array, so callers need to check
        ''' both. Either array is Nothing when its element is absent from the response.
        ''' </summary>
        Private errorsField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property CustomerRoles() As Role()
            Get
                Return Me.customerRolesField
            End Get
            Set
                Me.customerRolesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/imswebservice/")>  _
    Partial Public Class Role
        
        ''' <summary>
        ''' A role here carries only this single string, unlike VendorRole, which has an id, a
        ''' description and an active flag.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/imswebservice/")>  _
    Partial Public Class VendorRole
        
        ''' <summary>
        ''' Identifier of the role. It is the same kind of value passed as RoleId to
        ''' IMSRoleCustomersGet.
        ''' </summary>
        Private roleIdField As String
        
        Private roleDescriptionField As String
        
        ''' <summary>
        ''' False when the element is absent, since a Boolean field starts as False.
        ''' </summary>
        Private isActiveField As Boolean
        
        '''<remarks/>
        Public Property RoleId() As String
            Get
                Return Me.roleIdField
            End Get
            Set
                Me.roleIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RoleDescription() As String
            Get
                Return Me.roleDescriptionField
            End Get
            Set
                Me.roleDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/imswebservice/")>  _
    Partial Public Class IMSVendorRolesGetResult
        
        ''' <summary>
        ''' Roles returned for the vendor, with the same item rule as CustomerRoles: Nothing entries
        ''' are not written.
        ''' </summary>
        Private vendorRolesField() As VendorRole
        
        ''' <summary>
        ''' Service errors for the vendor lookup, independent of whether VendorRoles was filled.
        ''' </summary>
        Private errorsField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property VendorRoles() As VendorRole()
            Get
                Return Me.vendorRolesField
            End Get
            Set
                Me.vendorRolesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/imswebservice/")>  _
    Partial Public Class RoleCustomer
        
        Private roleIdField As String
        
        ''' <summary>
        ''' Customer id as a string, the same form IMSCustomerRoleGetByCalnenixCustomerId accepts as
        ''' input.
        ''' </summary>
        Private calnenixCustomerIdField As String
        
        Private searchNameField As String
        
        '''<remarks/>
        Public Property RoleId() As String
            Get
                Return Me.roleIdField
            End Get
            Set
                Me.roleIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CalnenixCustomerId() As String
            Get
                Return Me.calnenixCustomerIdField
            End Get
            Set
                Me.calnenixCustomerIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SearchName() As String
            Get
                Return Me.searchNameField
            End Get
            Set
                Me.searchNameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/imswebservice/")>  _
    Partial Public Class IMSRoleCustomersGetResult
        
        ''' <summary>
        ''' Customers holding the requested role. Each entry repeats the RoleId it was found under.
        ''' </summary>
        Private roleCustomersField() As RoleCustomer
        
        ''' <summary>
        ''' Service errors for the role lookup. Check these as well as RoleCustomers.
        ''' </summary>
        Private errorsField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property RoleCustomers() As RoleCustomer()
            Get
                Return Me.roleCustomersField
            End Get
            Set
                Me.roleCustomersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class IMSCustomerRoleGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response parts exactly as taken from InvokeCompletedEventArgs.Results.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IMSCustomerRoleGetResult
            Get
                ' Throws instead of returning when the call failed or was cancelled, so a handler
                ' must read Result only after checking Error and Cancelled, or be ready for the
                ' exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IMSCustomerRoleGetResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class IMSCustomerRoleGetByCalnenixCustomerIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IMSCustomerRoleGetResult
            Get
                Me.RaiseExceptionIfNecessary
                ' The same check-then-cast as the token lookup's args, for the by-id event.
                Return CType(Me.results(0),IMSCustomerRoleGetResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class IMSRoleCustomersGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IMSRoleCustomersGetResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the role-customers response. Any failure is thrown first.
                Return CType(Me.results(0),IMSRoleCustomersGetResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class IMSVendorRolesGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IMSVendorRolesGetResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the vendor-roles response. Any failure is thrown first.
                Return CType(Me.results(0),IMSVendorRolesGetResult)
            End Get
        End Property
    End Class
End Namespace
