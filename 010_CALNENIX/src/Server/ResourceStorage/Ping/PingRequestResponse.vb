' Serializable message type that adds no members to what MessageWithAccessToken provides.
Imports CALNENIX.Messaging.Authentication

Namespace Server.ResourceStorage.Ping

  <Serializable()>
  Public Class PingRequestResponse
    Inherits MessageWithAccessToken

    Public Sub New()

    End Sub

  End Class

End Namespace
