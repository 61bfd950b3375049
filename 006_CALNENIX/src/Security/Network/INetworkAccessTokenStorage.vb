Namespace Security.Network

  ''' <summary>
  ''' Defines the interface for a factory for creation instances of <see cref="INetworkAccessToken" />.
  ''' </summary>
  Public Interface INetworkAccessTokenStorage

    ''' <summary>
    ''' Gets the network access token.
    ''' </summary>
    Function GetNetworkAccessToken() As INetworkAccessToken

    ''' <summary>
    ''' Resets the network access token.
    ''' </summary>
    Sub ResetNetworkAccessToken()
  End Interface

End Namespace
