Imports System.Collections.Generic


Namespace Messaging.RemotingContext
    ''' <summary>
    ''' Encapsulates information necessary for the message processing.
    ''' </summary>
    Public Class BaseRemotingContext
        ''' <summary>
        ''' Gets or sets the message processor.
        ''' </summary>
        ''' <value>The message processor.</value>
        Public Property MessageProcessor() As IMessageProcessor
            Get
                Return val_MessageProcessor
            End Get
            Set(ByVal value As IMessageProcessor)
                val_MessageProcessor = Value
            End Set
        End Property
        Private val_MessageProcessor As IMessageProcessor

        ''' <summary>
        ''' Both properties are plain fields with no locking. Concurrent writers to one context need
        ''' their own synchronization.
        ''' </summary>
        Public Property NetworkAccessTokenStorage() As Security.Network.INetworkAccessTokenStorage
            Get
                Return val_NetworkAccessTokenStorage
            End Get
            Set(ByVal value As Security.Network.INetworkAccessTokenStorage)
                val_NetworkAccessTokenStorage = Value
            End Set
        End Property
        Private val_NetworkAccessTokenStorage As Security.Network.INetworkAccessTokenStorage

        ''' <summary>
        ''' Gets a dictionary containing all the other contexts defined by descendants.
        ''' </summary>
        ''' <value>A dictionary containing all the other contexts defined by descendants.</value>
        Public ReadOnly Property Contexts() As IDictionary(Of String, Object)
            Get
                Return val_Contexts
            End Get
        End Property
        Private val_Contexts As IDictionary(Of String, Object)

        ''' <summary>
        ''' Initializes a new instance of the <see cref="BaseRemotingContext"/> class.
        ''' </summary>
        Public Sub New()
            ' Created once per instance and never replaced. The property returns the live
            ' dictionary, so callers add and remove entries directly. Keys compare exactly and are
            ' case-sensitive.
            val_Contexts = New Dictionary(Of String, Object)
        End Sub
    End Class

    ''' <summary>
    ''' Shared key names for Contexts. Because lookup is exact and case-sensitive, use these
    ''' constants instead of repeating the literals.
    ''' </summary>
    Public Class KnownRemotingContexts
        Public Const MilerelDataContext As String = "MilerelDataContext"
        Public Const MilerelApplicationContext As String = "MilerelApplicationContext"
        Public Const DataSet_Installation As String = "DataSet_Installation"
        Public Const ISeatInformationProvider As String = "ISeatInformationProvider"
    End Class
End Namespace
