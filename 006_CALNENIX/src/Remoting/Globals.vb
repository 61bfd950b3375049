Imports System.Security.Cryptography

Namespace Remoting

  ''' <summary>
  ''' Process-wide remoting options: whether requests are encrypted and compressed, the server's public key, and the
  ''' instance name of the performance counters.
  ''' </summary>
  Public Class Globals
    Private Sub New()
    End Sub

    Public Shared Property Encrypt As Boolean
    Public Shared Property Compress As Boolean
    Public Shared Property ServerPublicKey As RSACryptoServiceProvider
    Public Shared Property EventSourceName As String = AppDomain.CurrentDomain.FriendlyName
  End Class

End Namespace
