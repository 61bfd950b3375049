' Registers a plain TCP remoting channel on the port read from global configuration, then writes a
' debug log entry.
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Diagnostics

Namespace Transport.Tcp
''' <summary>
''' Providing a default TCP channel setup strategy.
''' </summary>
Public Class TcpChannelSetupStrategy : Implements IEnvironmentSetupStrategy

   Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp

      Dim port As String
      Dim numPort As Integer
      port = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(TcpChannelSettings.TcpPort)
      numPort = 0
      ' A missing or non-numeric setting gives port 0, which the remoting TCP channel treats as a
      ' request for any free port. An out-of-range value such as "99999999999" raises
      ' OverflowException, which is not caught here.
      If Not port Is Nothing Then
         Try
            numPort = Convert.ToInt32(port)
         Catch ex As FormatException
            numPort = 0
         End Try
      Else
         numPort = 0
      End If

      Dim channel As Runtime.Remoting.Channels.Tcp.TcpChannel = New Runtime.Remoting.Channels.Tcp.TcpChannel(numPort)
      Runtime.Remoting.Channels.ChannelServices.RegisterChannel(channel, False)

      DiagnosticsServices.DiagnosticsLogging.Debug(DiagnosticsEventCategory.Other, "TCP channel has been created and registered. Port #: {0}.", numPort)

   End Sub

End Class
End Namespace
