Namespace Transport.Tcp
''' <summary>
''' Defines the setting names of TCP channel settings node.
''' </summary>
Public Class TcpChannelSettings

   Public Const TcpPort As String = "Tcp.Port"

End Class
End Namespace
