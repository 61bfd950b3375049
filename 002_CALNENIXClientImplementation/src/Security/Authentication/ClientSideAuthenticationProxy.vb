#If true Then
Imports System.Threading
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging.RemotingContext
Imports CALNENIX.Security
Imports CALNENIX.Security.Network

Namespace Security.Authentication
    ''' <summary>
    ''' This proxy provides transparent login for user on network token expiration or outdated
    ''' </summary>
    Public NotInheritable Class ClientSideAuthenticationProxy
        Implements IMessageProcessor, INetworkAccessTokenStorage

        Private ReadOnly val_RemotingContext As BaseRemotingContext
        Private ReadOnly val_UnderlyingMessageProcessor As IMessageProcessor


        ''' <summary>
        ''' Creates new instance of proxy wrapping the original message processor.
        ''' This creation should be done once before anybody tries to access this object
        ''' </summary>
        Public Sub New(remotingContext As BaseRemotingContext)
            ' The underlying processor is captured once here. Replacing the context's
            ' MessageProcessor later does not change what this proxy forwards to.
            val_RemotingContext = remotingContext
            val_UnderlyingMessageProcessor = remotingContext.MessageProcessor
        End Sub

        Public ReadOnly Property RemotingContext As BaseRemotingContext
            Get
                Return val_RemotingContext
            End Get
        End Property

        Public ReadOnly Property UnderlyingMessageProcessor As IMessageProcessor
            Get
                Return val_UnderlyingMessageProcessor
            End Get
        End Property

#Region "INetworkAccessTokenStorage"
        ''' <summary>
        ''' Nothing means there is no usable token, and the next GetNetworkAccessToken call signs in
        ''' again.
        ''' </summary>
        Private val_CurrentNetworkAccessToken As INetworkAccessToken
        Public Property CurrentNetworkAccessToken As INetworkAccessToken
            Get
                SyncLock SyncRoot
                    Return val_CurrentNetworkAccessToken
                End SyncLock
            End Get
            Set(value As INetworkAccessToken)
                SyncLock SyncRoot
                    val_CurrentNetworkAccessToken = value
                End SyncLock
            End Set
        End Property
#End Region

#Region "IAsynchronousMessageProcessor"

        ''' <summary>
        ''' Asynchronously processes message
        ''' </summary>
        ''' <param name="message">message to be processed</param>
        ''' <param name="responseMessageHandler"> response handler</param>
        Public Sub ProcessAsync(message As IMessage, responseMessageHandler As IResponseMessageHandler) Implements Messaging.Asynchronous.IAsynchronousMessageProcessor.ProcessAsync
            ' Messages without a token slot bypass authentication and the response handler
            ' wrapping entirely.
            If Not TypeOf (message) Is IMessageWithAccessToken Then
                UnderlyingMessageProcessor.ProcessAsync(message, responseMessageHandler)
                Return
            End If

            Dim networkAccessToken = GetNetworkAccessToken()
            Dim messageWithToken = CType(message, IMessageWithAccessToken)
            messageWithToken.NetworkAccessToken = networkAccessToken

            ' The wrapper stores any token from the asynchronous response before passing the
            ' response on to the caller's handler.
            UnderlyingMessageProcessor.ProcessAsync(message, New ClientSideAuthenticationProxy_ResponseMessageHandler(Me, responseMessageHandler))
        End Sub

#End Region

#Region "ISynchronousMessageProcessor"

        ''' <summary>
        ''' Synchronously processes message
        ''' </summary>
        ''' <param name="message">message to be processed</param>
        ''' <returns>the response message</returns>
        Public Function ProcessSync(message As IMessage) As IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
            If Not TypeOf (message) Is IMessageWithAccessToken Then
                Return UnderlyingMessageProcessor.ProcessSync(message)
            End If

            Dim networkAccessToken = GetNetworkAccessToken()
            Dim messageWithToken = CType(message, IMessageWithAccessToken)
            messageWithToken.NetworkAccessToken = networkAccessToken

            Dim response = UnderlyingMessageProcessor.ProcessSync(message)

            ' A token carried by the response replaces the stored one, so later messages send the
            ' newest token. If that token is Nothing, the store is cleared and the next message
            ' forces a new sign-in.
            If TypeOf (response) Is IMessageWithAccessToken Then
                CurrentNetworkAccessToken = CType(response, IMessageWithAccessToken).NetworkAccessToken
            End If

            Return response
        End Function

#End Region

        ''' <summary>
        ''' Every lock in this class uses the proxy instance itself, so outside code that locks this
        ''' object contends with token access.
        ''' </summary>
        Public ReadOnly Property SyncRoot As Object
            Get
                Return Me
            End Get
        End Property

#Region "ThreadSafe Network Access Token Management"

        Private val_AuthenticationCompletedEvent As ManualResetEvent
        ''' <summary>
        ''' Gets the current authentication sharing object.
        ''' Only one thread that attempt to get the reference to its authentication datum handler, however everyone else threads that need authentication are going to use the shared token after authentication completes without any extra processing.
        ''' </summary>
        Public ReadOnly Property AuthenticationCompletedEvent As ManualResetEvent
            Get
                SyncLock SyncRoot
                    Return val_AuthenticationCompletedEvent
                End SyncLock
            End Get
        End Property

        Private val_ReasonOfFailure As Exception
        ''' <summary>
        ''' If authentication process fails, then all shared threads that were waiting for the token to be working on will fail too.
        ''' </summary>
        Public Property ReasonOfFailure As Exception
            Get
                SyncLock SyncRoot
                    Return val_ReasonOfFailure
                End SyncLock
            End Get
            Set(value As Exception)
                SyncLock SyncRoot
                    val_ReasonOfFailure = value
                End SyncLock
            End Set
        End Property

        ''' <summary>
        ''' Gets the current network access token, but provides shared assess to the authentication process caused by the lack of valid token.
        ''' This is the only function that anybody should use to get the actual current network access token.
        ''' </summary>
        Public Function GetNetworkAccessToken() As INetworkAccessToken Implements INetworkAccessTokenStorage.GetNetworkAccessToken
            ' Only one thread signs in at a time. The first caller without a token becomes the
            ' owner and authenticates outside the lock. The others wait on the same event and then
            ' read the shared result.
            Dim isOwnerOfAuthentication As Boolean = True
            Dim completedEvent As ManualResetEvent = Nothing

            SyncLock SyncRoot
                If CurrentNetworkAccessToken IsNot Nothing Then
                    Return CurrentNetworkAccessToken
                End If

                ' The event is non-null only while an authentication is running. The owner clears
                ' it in Finally, so after a failure the next caller starts a fresh attempt.
                isOwnerOfAuthentication = AuthenticationCompletedEvent Is Nothing

                If isOwnerOfAuthentication Then
                    val_AuthenticationCompletedEvent = New ManualResetEvent(False)
                    ' Clearing the previous failure keeps waiters of this round from seeing a
                    ' stale exception.
                    ReasonOfFailure = Nothing
                End If

                ' The event is copied to a local because the owner sets the field to Nothing when
                ' done. A waiter still holds the event, and WaitOne returns at once after it has
                ' been set.
                completedEvent = AuthenticationCompletedEvent
            End SyncLock

            If isOwnerOfAuthentication Then
                Try

                    Dim clientSideAuthenticationStrategy = New ClientSideAuthenticationStrategy()
                    Dim seatInformationProvider As ISeatInformationProvider = TryCast(RemotingContext.Contexts("ISeatInformationProvider"), ISeatInformationProvider)
                    If seatInformationProvider Is Nothing Then
                        Throw New ApplicationSecurityException("User cannot be authenticated because there is no ISeatInformationProvider defined in the current context.")
                    End If

                    ' Sign-in messages go through the underlying processor, not this proxy, so
                    ' they do not pass through this proxy's token handling.
                    CurrentNetworkAccessToken = clientSideAuthenticationStrategy.GetAuthenticationToken(seatInformationProvider.GetSeatInformation(), seatInformationProvider.GetPassword(), UnderlyingMessageProcessor)
                Catch ex As Exception
                    ReasonOfFailure = ex
                    Throw
                Finally
                    ' The event is set in Finally so waiters are released on both success and
                    ' failure.
                    completedEvent.Set()

                    SyncLock SyncRoot
                        val_AuthenticationCompletedEvent = Nothing
                    End SyncLock
                End Try
            Else
                completedEvent.WaitOne()
            End If

            ' Waiters read the token after being released. If it was reset in the meantime, they
            ' fall through to the failure checks instead of retrying.
            Dim networkAccessToken = CurrentNetworkAccessToken
            If networkAccessToken IsNot Nothing Then
                Return networkAccessToken
            End If

            If ReasonOfFailure IsNot Nothing Then
                Throw ReasonOfFailure
            End If

            Throw New ApplicationSecurityException("The authentication network access token could not be obtained.")
        End Function

        ''' <summary>
        ''' Invalidates the current network access token forcing it to be renewed on the next call to the GetNetworkAccessToken function.
        ''' </summary>
        Public Sub ResetNetworkAccessToken() Implements INetworkAccessTokenStorage.ResetNetworkAccessToken
            ' The next message that needs a token triggers a new sign-in.
            CurrentNetworkAccessToken = Nothing
        End Sub
#End Region
    End Class

    ''' <summary>
    ''' Wraps the caller's asynchronous handler so a token returned by the server is stored before
    ''' the caller sees the response.
    ''' </summary>
    Friend NotInheritable Class ClientSideAuthenticationProxy_ResponseMessageHandler
        Implements IResponseMessageHandler

        Private ReadOnly val_ClientSideAuthenticationProxy As ClientSideAuthenticationProxy
        Private ReadOnly val_NextResponseMessageHandler As IResponseMessageHandler

        Public Sub New(clientSideAuthenticationProxy As ClientSideAuthenticationProxy, nextResponseMessageHandler As IResponseMessageHandler)
            val_ClientSideAuthenticationProxy = clientSideAuthenticationProxy
            val_NextResponseMessageHandler = nextResponseMessageHandler
        End Sub

        Public ReadOnly Property ClientSideAuthenticationProxy As ClientSideAuthenticationProxy
            Get
                Return val_ClientSideAuthenticationProxy
            End Get
        End Property

        Public ReadOnly Property NextResponseMessageHandler As IResponseMessageHandler
            Get
                Return val_NextResponseMessageHandler
            End Get
        End Property

        Public Sub Process(message As IMessage, responseProvider As IMessageProvider) Implements IResponseMessageHandler.Process
            Try
                ' Errors while reading the response are swallowed here, so the next handler is
                ' always called with the same provider and handles the failure itself.
                Dim response = responseProvider.GetResponseOrRaiseException()
                If TypeOf (response) Is IMessageWithAccessToken Then
                    Me.ClientSideAuthenticationProxy.CurrentNetworkAccessToken = CType(response, IMessageWithAccessToken).NetworkAccessToken
                End If
            Catch ex As Exception

            End Try

            NextResponseMessageHandler.Process(message, responseProvider)
        End Sub
    End Class
End Namespace

#End If
