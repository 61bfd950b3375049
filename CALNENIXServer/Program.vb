Imports System.Runtime.Remoting.Channels
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.ExecutionEnvironment.Security

''' <summary>
''' Starts the application server: runs the setup strategies of its configuration, then serves until stdin closes.
''' </summary>
Module Program

  Function Main(ByVal args As String()) As Integer
    If args.Contains("--generate-keys") Then
      ' Writes keys.dat, the server's RSA key pair that the encryption sinks read.
      Call New CALNENIX.Transport.Encryption.MilerelAsymmetricEncryption().GeneratePublicKey()
      Return 0
    End If

    SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy = New DummyAssemblyLoadingStrategy()
    Try
      SetUpEnvironmentUtility.SetUp()
    Catch ex As Exception
      Console.Error.WriteLine("CALNENIX server failed to start: " & ex.ToString())
      Return 1
    End Try

    For Each channel In ChannelServices.RegisteredChannels
      Dim receiver = TryCast(channel, IChannelReceiver)
      If receiver IsNot Nothing Then
        For Each url In receiver.GetUrlsForUri("MessagingService.rem")
          Console.WriteLine("CALNENIX server ready at " & url)
        Next
      End If
    Next
    Console.Out.Flush()

    Console.In.ReadToEnd()
    Return 0
  End Function

End Module
