Imports CALNENIX.Security.Network

Namespace Messaging.Authentication

  ''' <summary>
  ''' Defines the interface of the message which transmits the Network Access Token.
  '''  </summary>
  Public Interface IMessageWithAccessToken
    Inherits IMessage

    ''' <summary>
    ''' Gets or sets the network access token.
    ''' </summary>
    Property NetworkAccessToken As INetworkAccessToken
  End Interface

End Namespace
