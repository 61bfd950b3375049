' Builds and registers a remoting TCP channel with an encryption sink on both ends and a binary or
' SOAP formatter. The channel properties start with a port and a name, and configured entries are
' copied over them. On the server side, the encryption provider comes before the formatter. On the
' client side, the formatter comes before the encryption provider. Registering a channel that
' already exists is tolerated, so Setup can be called again.
Imports System.Text
Imports CALNENIX.Diagnostics
Imports CALNENIX.Transport.Encryption

Namespace Transport.Tcp

<Serializable()> _
Public Class MilerelTcpChannel
    Implements IMilerelChannel

   Public Sub Setup(ByVal ConfiguredChannelProperties As System.Collections.IDictionary, ByVal Port As Integer) Implements IMilerelChannel.Setup
      ' The short overload always uses the binary formatter.
      Setup(ConfiguredChannelProperties, Port, MESSAGE_FORMATTER.BINARY)
   End Sub

   Public Sub Setup(ByVal ConfiguredChannelProperties As System.Collections.IDictionary, _
                     ByVal Port As Integer, _
                     ByVal Formatter As MESSAGE_FORMATTER) _
                  Implements IMilerelChannel.Setup

      Dim log As New System.Text.StringBuilder
      Dim clientSinkProvider As Runtime.Remoting.Channels.IClientChannelSinkProvider
      Dim clientEncrytionSink As EncryptionClientChannelSinkProvider
      Dim serverEncryptionSink As EncryptionServerChannelSinkProvider
      Dim serverSinkProvider As Runtime.Remoting.Channels.IServerChannelSinkProvider
      Dim serverFormatterSinkProvider As Runtime.Remoting.Channels.IServerFormatterSinkProvider
      Dim channel As Runtime.Remoting.Channels.IChannel
      Dim propertiesForSinks As System.Collections.IDictionary
      Dim tcpProp As System.Collections.IDictionary = New Hashtable()

      tcpProp("port") = Port.ToString
      ' A port of 8080 gives the name "tcp-8080". Configured "port" or "name" entries copied in
      ' the next loop replace these defaults.
      tcpProp("name") = String.Format("{0}-{1}", "tcp", Port)

      For Each de As System.Collections.DictionaryEntry In ConfiguredChannelProperties
         tcpProp(de.Key) = de.Value
      Next

      propertiesForSinks = New Hashtable()
      propertiesForSinks("includeVersions") = "False"
      log.AppendFormat("SINK {0} = {1}{2}", "includeVersions", "False", System.Environment.NewLine)

      'Setup formatter
      If Formatter = MESSAGE_FORMATTER.SOAP Then
         serverFormatterSinkProvider = New Runtime.Remoting.Channels.SoapServerFormatterSinkProvider(propertiesForSinks, Nothing)
         ' TypeFilterLevel.Full lets the formatter deserialize types that the Low level rejects,
         ' such as object references passed as arguments.
         DirectCast(serverFormatterSinkProvider, Runtime.Remoting.Channels.SoapServerFormatterSinkProvider).TypeFilterLevel = Runtime.Serialization.Formatters.TypeFilterLevel.Full
      Else
         serverFormatterSinkProvider = New Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider(propertiesForSinks, Nothing)
         DirectCast(serverFormatterSinkProvider, Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider).TypeFilterLevel = System.Runtime.Serialization.Formatters.TypeFilterLevel.Full
      End If
      serverSinkProvider = serverFormatterSinkProvider

      'Setup encryption sink
      serverEncryptionSink = New EncryptionServerChannelSinkProvider(False)
      ' Incoming data reaches this sink first, so it is handled by the encryption sink before the
      ' formatter deserializes it.
      serverEncryptionSink.Next = serverSinkProvider
      serverSinkProvider = serverEncryptionSink


      If Formatter = MESSAGE_FORMATTER.SOAP Then
         clientSinkProvider = New Runtime.Remoting.Channels.SoapClientFormatterSinkProvider()
      Else
         clientSinkProvider = New Runtime.Remoting.Channels.BinaryClientFormatterSinkProvider()
      End If

      Dim clientSinkStack As Runtime.Remoting.Channels.IClientChannelSinkProvider = clientSinkProvider

      'Setup decryption sink
      clientEncrytionSink = New EncryptionClientChannelSinkProvider(True)
      ' clientSinkStack and clientSinkProvider are the same object, so the encryption provider is
      ' attached after the formatter, which serializes first.
      clientSinkStack.Next = clientEncrytionSink

      channel = New Runtime.Remoting.Channels.Tcp.TcpChannel(tcpProp, clientSinkProvider, serverSinkProvider)

      Try
         ' The False argument turns off the channel's own security checks for registration.
         Runtime.Remoting.Channels.ChannelServices.RegisterChannel(channel, False)
      Catch ex As Runtime.Remoting.RemotingException
         ' Matching on the message text means only the duplicate-registration error is ignored.
         ' Any other remoting error is rethrown with its stack intact.
         If Not ex.Message.Contains("already registered") Then Throw
      End Try

      DiagnosticsServices.DiagnosticsLogging.Debug(DiagnosticsEventCategory.Other, "MilerelTCP channel has been created and registered. Port #: {0}.", Port)

   End Sub

End Class

End Namespace
