' Wraps a remote SOAP web service in a client proxy. It can check that the service is available,
' fetch an application's configuration as XML, list version strings, return file bytes for a set
' of file names, and run a download identified by a string key that is read by offset and size and
' then closed with DownloadFinished. Each remote operation can be called three ways: as a blocking
' call, as a Begin/End pair built on IAsyncResult, or as an event-based Async call whose
' completion is raised as an event with a typed EventArgs class. The event-based path shares one
' cached SendOrPostCallback per operation. The Url and UseDefaultCredentials properties share a
' flag that decides whether changing the endpoint should switch default credentials off.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EnterpriseManager
    
    ''' <summary>
    ''' Sends SOAP requests over HTTP to the endpoint held in Url. Every public operation passes the
    ''' wire operation name and a positional argument array to the inherited Invoke, BeginInvoke or
    ''' InvokeAsync, then casts the first element of the returned results array to the declared
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ApplicationManagerSoap", [Namespace]:="http://schemas.tallevik.com/CALNENIX/ApplicationManager")>  _
    Public Class ApplicationManager
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for the event-based IsAvailable call. It and the other
        ''' OperationCompleted fields start as Nothing and are filled on the first Async call, so
        ''' each operation builds its delegate only once per proxy instance.
        ''' </summary>
        Private IsAvailableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConfigOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PrepareDownloadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFinishedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFiles_OLDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether a caller assigned UseDefaultCredentials through this class. While it is
        ''' False, the Url setter may turn default credentials off again when the endpoint moves
        ''' from a local development address to another host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the default endpoint and decides whether default credentials should be on. They are
        ''' switched on only when that endpoint passes the local test in
        ''' IsLocalFileSystemWebService.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below rather than writing the
            ' base property directly.
            Me.Url = "http://localhost/EnterpriseManager/ApplicationManager.asmx"
            ' The default endpoint names localhost without an explicit port, so Uri reports the
            ' http default of 80. Because 80 is below 1024, the test returns False and the Else
            ' branch marks the credentials as explicitly set.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that a change of endpoint can also undo default credentials that
        ''' were switched on automatically for a local address.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The reset applies only when the current address is local, the caller never set
                ' UseDefaultCredentials, and the new address is not local. For example, moving
                ' from localhost on port 8080 to a named server on port 80 with the flag False
                ' sets default credentials back to False.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the shadowing setter does not run and
                    ' the flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment by a caller is recorded and later Url
        ''' changes leave the caller's choice alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, the Url setter never changes default credentials again for
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the matching On...OperationCompleted method after an event-based call
        ''' finishes. The handler receives the result, any error, the cancellation state and the
        ''' caller's userState.
        ''' </summary>
        Public Event IsAvailableCompleted As IsAvailableCompletedEventHandler
        
        Public Event GetConfigCompleted As GetConfigCompletedEventHandler
        
        Public Event GetVersionsCompleted As GetVersionsCompletedEventHandler
        
        Public Event GetFilesCompleted As GetFilesCompletedEventHandler
        
        Public Event PrepareDownloadCompleted As PrepareDownloadCompletedEventHandler
        
        Public Event GetDataCompleted As GetDataCompletedEventHandler
        
        Public Event DownloadFinishedCompleted As DownloadFinishedCompletedEventHandler
        
        Public Event GetFiles_OLDCompleted As GetFiles_OLDCompletedEventHandler
        
        ''' <summary>
        ''' Maps the call to a document/literal SOAP operation with wrapped parameters. The request
        ''' and response elements use the service namespace, and the argument array is serialized by
        ''' position against this method's signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/IsAvailable", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAvailable() As Boolean
            ' New Object(-1) {} is a zero-length array, because the operation takes no parameters.
            Dim results() As Object = Me.Invoke("IsAvailable", New Object(-1) {})
            ' Invoke returns the response values in order, and the Boolean return value is the
            ' first.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The callback runs when the response arrives, and
        ''' asyncState comes back unchanged on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginIsAvailable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsAvailable", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginIsAvailable. It blocks until the response is in
        ''' and raises any fault from the call before the result is cast.
        ''' </summary>
        Public Function EndIsAvailable(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. A call started this way cannot be told apart from other
        ''' calls started with Nothing, either in the completion event or in CancelAsync.
        ''' </summary>
        Public Overloads Sub IsAvailableAsync()
            Me.IsAvailableAsync(Nothing)
        End Sub
        
        Public Overloads Sub IsAvailableAsync(ByVal userState As Object)
            ' Creates the delegate lazily and keeps it, so repeated Async calls reuse one callback
            ' instead of allocating a new one each time.
            If (Me.IsAvailableOperationCompleted Is Nothing) Then
                Me.IsAvailableOperationCompleted = AddressOf Me.OnIsAvailableOperationCompleted
            End If
            ' Returns at once. The base class later posts completion to
            ' OnIsAvailableOperationCompleted, through the synchronization context captured when
            ' the call started under the event-based async pattern.
            Me.InvokeAsync("IsAvailable", New Object(-1) {}, Me.IsAvailableOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion argument into the typed event arguments that subscribers
        ''' expect.
        ''' </summary>
        Private Sub OnIsAvailableOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, so nothing is allocated or raised when no
            ' handler is attached.
            If (Not (Me.IsAvailableCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here. It carries the raw
                ' results array along with the error, cancellation flag and userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsAvailableCompleted(Me, New IsAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/GetConfig", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfig(ByVal ApplicationName As String) As System.Xml.XmlNode
            ' A one-element array carries ApplicationName as the only SOAP parameter.
            Dim results() As Object = Me.Invoke("GetConfig", New Object(0) {ApplicationName})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGetConfig(ByVal ApplicationName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetConfig", New Object(0) {ApplicationName}, callback, asyncState)
        End Function
        
        Public Function EndGetConfig(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetConfigAsync(ByVal ApplicationName As String)
            Me.GetConfigAsync(ApplicationName, Nothing)
        End Sub
        
        Public Overloads Sub GetConfigAsync(ByVal ApplicationName As String, ByVal userState As Object)
            If (Me.GetConfigOperationCompleted Is Nothing) Then
                Me.GetConfigOperationCompleted = AddressOf Me.OnGetConfigOperationCompleted
            End If
            Me.InvokeAsync("GetConfig", New Object(0) {ApplicationName}, Me.GetConfigOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConfigOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConfigCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is handed over as is. GetConfigCompletedEventArgs.Result
                ' checks the error and cancellation state before indexing it.
                RaiseEvent GetConfigCompleted(Me, New GetConfigCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/GetVersions", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersions(ByVal ApplicationName As String) As String()
            Dim results() As Object = Me.Invoke("GetVersions", New Object(0) {ApplicationName})
            ' The server's array of strings comes back as the first result and is cast to
            ' String().
            Return CType(results(0),String())
        End Function
        
        Public Function BeginGetVersions(ByVal ApplicationName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVersions", New Object(0) {ApplicationName}, callback, asyncState)
        End Function
        
        Public Function EndGetVersions(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetVersionsAsync(ByVal ApplicationName As String)
            Me.GetVersionsAsync(ApplicationName, Nothing)
        End Sub
        
        Public Overloads Sub GetVersionsAsync(ByVal ApplicationName As String, ByVal userState As Object)
            If (Me.GetVersionsOperationCompleted Is Nothing) Then
                Me.GetVersionsOperationCompleted = AddressOf Me.OnGetVersionsOperationCompleted
            End If
            ' Identical in shape to the other Async starters. Only the operation name, the
            ' argument array and the cached callback differ.
            Me.InvokeAsync("GetVersions", New Object(0) {ApplicationName}, Me.GetVersionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionsCompleted(Me, New GetVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElement attribute on the return type tells the serializer that the returned bytes
        ''' travel as base64 text inside the XML response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/GetFiles", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFiles(ByVal ApplicationName As String, ByVal FileNames() As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' ApplicationName and FileNames must keep this order, because the serializer matches
            ' array positions to the method's parameters. FileNames goes on the wire as a single
            ' array parameter.
            Dim results() As Object = Me.Invoke("GetFiles", New Object(1) {ApplicationName, FileNames})
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginGetFiles(ByVal ApplicationName As String, ByVal FileNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFiles", New Object(1) {ApplicationName, FileNames}, callback, asyncState)
        End Function
        
        Public Function EndGetFiles(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetFilesAsync(ByVal ApplicationName As String, ByVal FileNames() As String)
            Me.GetFilesAsync(ApplicationName, FileNames, Nothing)
        End Sub
        
        Public Overloads Sub GetFilesAsync(ByVal ApplicationName As String, ByVal FileNames() As String, ByVal userState As Object)
            If (Me.GetFilesOperationCompleted Is Nothing) Then
                Me.GetFilesOperationCompleted = AddressOf Me.OnGetFilesOperationCompleted
            End If
            Me.InvokeAsync("GetFiles", New Object(1) {ApplicationName, FileNames}, Me.GetFilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the Byte() result in GetFilesCompletedEventArgs so handlers read it
                ' through a typed Result property.
                RaiseEvent GetFilesCompleted(Me, New GetFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/PrepareDownload", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrepareDownload(ByVal ApplicationName As String, ByVal FileNames() As String) As String
            ' Returns a String built from the application and file names. GetData and
            ' DownloadFinished each take a DownloadKey string.
            Dim results() As Object = Me.Invoke("PrepareDownload", New Object(1) {ApplicationName, FileNames})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginPrepareDownload(ByVal ApplicationName As String, ByVal FileNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PrepareDownload", New Object(1) {ApplicationName, FileNames}, callback, asyncState)
        End Function
        
        Public Function EndPrepareDownload(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PrepareDownloadAsync(ByVal ApplicationName As String, ByVal FileNames() As String)
            Me.PrepareDownloadAsync(ApplicationName, FileNames, Nothing)
        End Sub
        
        Public Overloads Sub PrepareDownloadAsync(ByVal ApplicationName As String, ByVal FileNames() As String, ByVal userState As Object)
            If (Me.PrepareDownloadOperationCompleted Is Nothing) Then
                Me.PrepareDownloadOperationCompleted = AddressOf Me.OnPrepareDownloadOperationCompleted
            End If
            ' The userState passed here is the value CancelAsync needs in order to cancel this
            ' particular call.
            Me.InvokeAsync("PrepareDownload", New Object(1) {ApplicationName, FileNames}, Me.PrepareDownloadOperationCompleted, userState)
        End Sub
        
        Private Sub OnPrepareDownloadOperationCompleted(ByVal arg As Object)
            If (Not (Me.PrepareDownloadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PrepareDownloadCompleted(Me, New PrepareDownloadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The returned bytes are carried as base64, in the same way as GetFiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/GetData", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetData(ByVal DownloadKey As String, ByVal Offset As Long, ByVal Size As Long) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Offset and Size are boxed as Long values and sent after DownloadKey in parameter
            ' order. The server decides what range of bytes comes back.
            Dim results() As Object = Me.Invoke("GetData", New Object(2) {DownloadKey, Offset, Size})
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginGetData(ByVal DownloadKey As String, ByVal Offset As Long, ByVal Size As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetData", New Object(2) {DownloadKey, Offset, Size}, callback, asyncState)
        End Function
        
        Public Function EndGetData(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetDataAsync(ByVal DownloadKey As String, ByVal Offset As Long, ByVal Size As Long)
            Me.GetDataAsync(DownloadKey, Offset, Size, Nothing)
        End Sub
        
        Public Overloads Sub GetDataAsync(ByVal DownloadKey As String, ByVal Offset As Long, ByVal Size As Long, ByVal userState As Object)
            If (Me.GetDataOperationCompleted Is Nothing) Then
                Me.GetDataOperationCompleted = AddressOf Me.OnGetDataOperationCompleted
            End If
            Me.InvokeAsync("GetData", New Object(2) {DownloadKey, Offset, Size}, Me.GetDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDataCompleted(Me, New GetDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/DownloadFinished", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DownloadFinished(ByVal DownloadKey As String)
            ' The operation returns no value, so the results array from Invoke is discarded.
            Me.Invoke("DownloadFinished", New Object(0) {DownloadKey})
        End Sub
        
        Public Function BeginDownloadFinished(ByVal DownloadKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DownloadFinished", New Object(0) {DownloadKey}, callback, asyncState)
        End Function
        
        Public Sub EndDownloadFinished(ByVal asyncResult As System.IAsyncResult)
            ' Still has to be called to finish the IAsyncResult and to raise any fault from the
            ' call, even though there is no value to return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DownloadFinishedAsync(ByVal DownloadKey As String)
            Me.DownloadFinishedAsync(DownloadKey, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFinishedAsync(ByVal DownloadKey As String, ByVal userState As Object)
            If (Me.DownloadFinishedOperationCompleted Is Nothing) Then
                Me.DownloadFinishedOperationCompleted = AddressOf Me.OnDownloadFinishedOperationCompleted
            End If
            Me.InvokeAsync("DownloadFinished", New Object(0) {DownloadKey}, Me.DownloadFinishedOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFinishedOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFinishedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs because there is no result to expose.
                ' Subscribers see only the error, cancellation flag and userState.
                RaiseEvent DownloadFinishedCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate SOAP action with the same parameters and base64 byte return type as GetFiles.
        ''' Which one is called depends only on the operation name passed to Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.tallevik.com/CALNENIX/ApplicationManager/GetFiles_OLD", RequestNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", ResponseNamespace:="http://schemas.tallevik.com/CALNENIX/ApplicationManager", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFiles_OLD(ByVal ApplicationName As String, ByVal FileNames() As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetFiles_OLD", New Object(1) {ApplicationName, FileNames})
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginGetFiles_OLD(ByVal ApplicationName As String, ByVal FileNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFiles_OLD", New Object(1) {ApplicationName, FileNames}, callback, asyncState)
        End Function
        
        Public Function EndGetFiles_OLD(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetFiles_OLDAsync(ByVal ApplicationName As String, ByVal FileNames() As String)
            Me.GetFiles_OLDAsync(ApplicationName, FileNames, Nothing)
        End Sub
        
        Public Overloads Sub GetFiles_OLDAsync(ByVal ApplicationName As String, ByVal FileNames() As String, ByVal userState As Object)
            If (Me.GetFiles_OLDOperationCompleted Is Nothing) Then
                Me.GetFiles_OLDOperationCompleted = AddressOf Me.OnGetFiles_OLDOperationCompleted
            End If
            ' Uses its own cached callback and event, so GetFiles_OLD completions never reach
            ' GetFilesCompleted handlers.
            Me.InvokeAsync("GetFiles_OLD", New Object(1) {ApplicationName, FileNames}, Me.GetFiles_OLDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFiles_OLDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFiles_OLDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFiles_OLDCompleted(Me, New GetFiles_OLDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. Only event-based calls started with the same userState are
        ''' cancelled, and the Begin/End and blocking calls are not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host is localhost in any letter case and its
        ''' port is 1024 or higher. Nothing and empty input return False before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Parsing throws for a string that is not an absolute URI, so an invalid address given
            ' to the Url setter fails here before the base Url is changed.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, localhost on port 8080 returns True, while LOCALHOST with no port (read
            ' as 80) or another host on port 8080 returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the Boolean outcome of the event-based IsAvailable call, together with the base
    ''' error, cancellation and userState values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsAvailableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw response values from the call. This can be Nothing when the call failed or was
        ''' cancelled, which is why Result checks before indexing.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly, where the proxy's completion method
        ''' builds it from InvokeCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when the call failed or was cancelled, so Result never indexes a results
                ' array that may be empty or Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Exposes the XmlNode returned by GetConfig. Reading Result follows the same rule as the other
    ''' EventArgs classes: it throws first if the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetConfigCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting Nothing to XmlNode yields Nothing rather than throwing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Exposes the String() returned by GetVersions, behind the same error and cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Exposes the base64-decoded bytes returned by GetFiles. Only GetFilesCompleted uses this
    ''' class; GetFiles_OLD has its own completion type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFilesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array held in results rather than a copy, so changes a handler makes
                ' to the bytes are visible to other handlers of the same event.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
End Namespace
