Imports CALNENIX.Security.Network

Namespace Messaging.Authentication

  ''' <summary>
  ''' Base of the messages that carry the network access token of the seat that sends them.
  ''' </summary>
  <Serializable()> _
  Public Class MessageWithAccessToken
    Implements IMessageWithAccessToken

    Private _networkAccessToken As INetworkAccessToken

    Public Property NetworkAccessToken As INetworkAccessToken Implements IMessageWithAccessToken.NetworkAccessToken
      Get
        Return _networkAccessToken
      End Get
      Set(ByVal value As INetworkAccessToken)
        _networkAccessToken = value
      End Set
    End Property

  End Class

End Namespace
