Namespace Security.Network

  ''' <summary>
  ''' Defines the interface of network access token, which is designed to provide and control access to the network services.
  ''' </summary>
  Public Interface INetworkAccessToken
    Inherits IAccessToken

    ''' <summary>
    ''' Gets or sets the server side signature.
    ''' </summary>
    Property ServerSideSign As Byte()

    ''' <summary>
    ''' Assembles the parameter line.
    ''' </summary>
    Function AssembleParameterLine() As String

  End Interface

End Namespace
