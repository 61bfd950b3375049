Namespace Messaging.Authentication

  ''' <summary>
  ''' Marks a message that is accepted without a signed network access token.
  ''' </summary>
  Public Interface IMessageWithoutSign
    Inherits IMessage
  End Interface

  ''' <summary>
  ''' Marks a message that carries the preliminary network access token of the login conversation.
  ''' </summary>
  Public Interface IMessageWithPreliminaryNetworkAccessToken
    Inherits IMessageWithAccessToken
  End Interface

End Namespace
