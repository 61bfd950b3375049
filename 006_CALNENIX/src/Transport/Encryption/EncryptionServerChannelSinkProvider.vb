' Channel sink provider that puts an EncryptionServerChannelSink in front of whatever sink the
' next provider builds, passing on the client or server flag given at construction. Next must be
' set before CreateSink runs, because CreateSink asks it for the downstream sink. The provider
' adds no channel data.
Imports System.Runtime.Remoting.Channels

Namespace Transport.Encryption
<Serializable()> Public Class EncryptionServerChannelSinkProvider
    Implements IServerChannelSinkProvider

#Region "Declarations"
    Private _Next As IServerChannelSinkProvider
    Private _IsClient As Boolean
#End Region

#Region "Contructors"
    Sub New(IsClient As Boolean)
        _IsClient = IsClient
    End Sub
#End Region

#Region "IServerChannelSinkProvider"
    Function CreateSink(Channel As IChannelReceiver) As IServerChannelSink Implements IServerChannelSinkProvider.CreateSink
        ' The downstream sink is built first so that the new encryption sink can wrap it.
        Return New EncryptionServerChannelSink([Next].CreateSink(Channel), _IsClient)
    End Function

    Sub GetChannelData(ChannelData As IChannelDataStore) Implements IServerChannelSinkProvider.GetChannelData
        ' No data requirements
    End Sub

    Public Property [Next] As IServerChannelSinkProvider Implements IServerChannelSinkProvider.Next
        Get
            Return _Next
        End Get
        Set(Value As IServerChannelSinkProvider)
            _Next = Value
        End Set
    End Property
#End Region
End Class
End Namespace
