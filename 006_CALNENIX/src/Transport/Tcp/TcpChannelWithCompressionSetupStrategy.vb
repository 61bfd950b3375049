' Builds and registers a binary TCP remoting channel from the child elements of an XML node.
' Compression and Encryption elements act as switches, both defaulting to True, and every other
' element becomes a channel property. Compression sinks are added on both ends when enabled. After
' registration, remoting custom errors are turned off, and the collected settings are logged.
Imports System.Xml
Imports System.Runtime.Remoting.Channels
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Diagnostics
Imports CALNENIX.Transport.Sink
Imports System.Text

Namespace Transport.Tcp
''' <summary>
''' Providing a default TCP channel with Compression setup strategy.
''' </summary>
Public Class TcpChannelWithCompressionSetupStrategy : Implements IConfigurableSetupStrategy

   Public Sub SetUp(ByVal xmlNode As System.Xml.XmlNode) Implements IConfigurableSetupStrategy.SetUp

      Dim log As New StringBuilder
      Dim clientSinkProvider As Runtime.Remoting.Channels.IClientChannelSinkProvider
      Dim serverSinkProvider As Runtime.Remoting.Channels.IServerChannelSinkProvider
      Dim serverFormatterSinkProvider As Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider
      Dim serverCompressionSinkProvider As Sink.Compression.CompressingServerChannelSinkProvider
      Dim clientCompressionSinkProvider As Sink.Compression.CompressingClientChannelSinkProvider
      Dim channelProperties As System.Collections.IDictionary
      Dim channel As Runtime.Remoting.Channels.IChannel
      Dim propertiesForSinks As System.Collections.IDictionary
      Dim useCompression As Boolean, useEncryption As Boolean
      Dim clientClientChannelSinkStack As Runtime.Remoting.Channels.IClientChannelSinkProvider

      channelProperties = New Hashtable()
      useCompression = True
      useEncryption = True

      ' Element names are matched without regard to case. Convert.ToBoolean accepts "true" or
      ' "FALSE", but any other text throws FormatException, and that exception ends the setup.
      For Each prop As System.Xml.XmlElement In xmlNode.SelectNodes("./*")
         If String.Compare("Compression", prop.Name, True) = 0 Then
            useCompression = Convert.ToBoolean(prop.InnerText)
            Continue For
         End If
         If String.Compare("Encryption", prop.Name, True) = 0 Then
            useEncryption = Convert.ToBoolean(prop.InnerText)
            Continue For
         End If
         ' The switch elements skip this step, so they are never passed to the channel as
         ' properties.
         channelProperties(prop.Name) = prop.InnerText
         log.AppendFormat("{0} = {1}{2}", prop.Name, prop.InnerText, Environment.NewLine)
      Next

      ' This is assigned after the loop, so an XML "secure" element is always replaced by the
      ' Encryption switch.
      channelProperties("secure") = useEncryption.ToString
      If useEncryption Then
         ' These fixed values also replace any same-named XML elements. For example,
         ' <impersonate>True</impersonate> still ends as "False".
         channelProperties("impersonate") = "False" 'Possible value are "True" and "False".
         channelProperties("authenticationMode") = "identifyCallers" 'Possible value are "none" and "identifyCallers"
         channelProperties("encryption") = "EncryptAndSign" 'Possible values are "EncryptAndSign", "EncryptOnly", "SignOnly", and "None".
         channelProperties("useDefaultCredentials") = "False" 'Possible value are "True" and "False".
         channelProperties("domain") = String.Empty
         channelProperties("username") = String.Empty
         channelProperties("password") = String.Empty
      End If

      propertiesForSinks = New Hashtable()
      propertiesForSinks("includeVersions") = "False"
      log.AppendFormat("SINK {0} = {1}{2}", "includeVersions", "False", Environment.NewLine)

      serverFormatterSinkProvider = New Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider(propertiesForSinks, Nothing)
      serverFormatterSinkProvider.TypeFilterLevel = Runtime.Serialization.Formatters.TypeFilterLevel.Full
      serverSinkProvider = serverFormatterSinkProvider

      If useCompression Then

         serverCompressionSinkProvider = New Sink.Compression.CompressingServerChannelSinkProvider
         ' The compression provider becomes the first server sink, so incoming data is
         ' decompressed before the binary formatter reads it.
         serverCompressionSinkProvider.Next = serverSinkProvider
         serverSinkProvider = serverCompressionSinkProvider

      End If


      clientSinkProvider = New Runtime.Remoting.Channels.BinaryClientFormatterSinkProvider()
      clientClientChannelSinkStack = clientSinkProvider

      If useCompression Then

         clientCompressionSinkProvider = New Sink.Compression.CompressingClientChannelSinkProvider()
         ' Attached after the client formatter, so messages are serialized first and then
         ' compressed.
         clientClientChannelSinkStack.Next = clientCompressionSinkProvider
         ' The stack variable now points at the chain's tail, which is where any later provider
         ' would be appended.
         clientClientChannelSinkStack = clientCompressionSinkProvider

      End If

      channel = New Runtime.Remoting.Channels.Tcp.TcpChannel(channelProperties, clientSinkProvider, serverSinkProvider)
      ' Unlike the custom channel setup, this call has no handler, so registering a duplicate
      ' channel name throws.
      Runtime.Remoting.Channels.ChannelServices.RegisterChannel(channel, False)

      Try
         ' With custom errors off, remote clients receive full exception details. A failure to
         ' change the mode is ignored, and the log below then shows the mode that is actually in
         ' effect.
         If Runtime.Remoting.RemotingConfiguration.CustomErrorsMode <> Runtime.Remoting.CustomErrorsModes.Off Then
            Runtime.Remoting.RemotingConfiguration.CustomErrorsMode = Runtime.Remoting.CustomErrorsModes.Off
         End If
      Catch ex As Exception
      End Try

      DiagnosticsServices.DiagnosticsLogging.Debug(DiagnosticsEventCategory.Other, "Custom Errors Mode={0}", Runtime.Remoting.RemotingConfiguration.CustomErrorsMode.ToString())
      DiagnosticsServices.DiagnosticsLogging.Debug(DiagnosticsEventCategory.Other, "TCP channel and compression sinks have been created and registered. Channel parameters:{0}{1}", Environment.NewLine, log.ToString)

   End Sub

End Class
End Namespace
