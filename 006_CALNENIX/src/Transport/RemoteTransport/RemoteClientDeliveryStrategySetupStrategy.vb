' Reads the application server URI from the global configuration settings and installs a remote
' client delivery strategy for that server as the global message processor, so that later sends go
' to it.
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging.Delivery

Namespace Transport.RemoteTransport

  ''' <summary>
  ''' Installs the remote delivery strategy for the server named by the Remoting.ApplicationServer.URI setting.
  ''' </summary>
  Public Class RemoteClientDeliveryStrategySetupStrategy
    Implements IEnvironmentSetupStrategy

    Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
      Dim serverUri = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Remoting.ApplicationServer.URI")
      ' A missing or empty setting stops setup here, before the global processor is replaced.
      If String.IsNullOrEmpty(serverUri) Then
        Throw New InvalidConfigurationException("The setting Remoting.ApplicationServer.URI must name the application server.")
      End If
      GlobalMessageDeliveryStrategyContainer.MessageProcessor = New RemoteClientDeliveryStrategy(serverUri)
    End Sub

  End Class

End Namespace
