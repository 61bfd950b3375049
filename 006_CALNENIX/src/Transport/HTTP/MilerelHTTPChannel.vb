' Builds and registers a .NET Remoting HTTP channel. On the server side, the encryption sink
' receives messages before the formatter; on the client side, the encryption sink comes after the
' formatter. Channel properties start with the port and a name derived from it, and configured
' values are then copied over them. The formatter is SOAP unless the three-argument overload asks
' for binary, and registering a channel that already exists is tolerated.
Imports System.Collections.Generic
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Http
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.CompilerServices

Imports System.Text

Imports CALNENIX.Diagnostics


Imports CALNENIX.Transport.Encryption

Namespace Transport.HTTP
<Serializable()> Public Class MilerelHTTPChannel
  Implements IMilerelChannel

  Public Sub Setup(ConfiguredChannelProperties As System.Collections.IDictionary, Port As Integer) Implements IMilerelChannel.Setup
    ' Without an explicit formatter the channel uses SOAP.
    Setup(ConfiguredChannelProperties, Port, MESSAGE_FORMATTER.SOAP)
  End Sub

  Public Sub Setup(ConfiguredChannelProperties As System.Collections.IDictionary, Port As Integer, Formatter As MESSAGE_FORMATTER) Implements IMilerelChannel.Setup
    Dim S As New Text.StringBuilder()
    Dim ClientSinkProvider As IClientChannelSinkProvider
    Dim ClientFormatterSinkProvider As IClientChannelSinkProvider
    Dim ClientEncrytionSinkProvider As CALNENIX.Transport.Encryption.EncryptionClientChannelSinkProvider

    Dim ServerSinkProvider As IServerChannelSinkProvider
    Dim ServerEncryptionSinkProvider As CALNENIX.Transport.Encryption.EncryptionServerChannelSinkProvider
    Dim ServerFormatterSinkProvider As IServerFormatterSinkProvider

    Dim Properties As IDictionary

    Dim HTTPChannel As Channels.IChannel
    Dim CurrentEntry As DictionaryEntry

    Properties = New Hashtable()
    Properties("port") = Port.ToString()
    ' Example: port 8080 gives the name "http-8080"; a name or port in the configured properties
    ' replaces these values in the loop below.
    Properties("name") = String.Format("{0}-{1}", "http", Port)

    For Each CurrentEntry In ConfiguredChannelProperties
      Properties(CurrentEntry.Key) = CurrentEntry.Value
    Next

    '--------- Server & Client Sinks --------
    Dim SinkProperties As IDictionary = New Hashtable()
    ' includeVersions False leaves assembly versions out of serialized type names, so client and
    ' server assemblies may differ in version.
    SinkProperties("includeVersions") = "False"
    S.AppendFormat("SINK {0} = {1}{2}", "includeVersions", "False", Environment.NewLine)

    If (Formatter = MESSAGE_FORMATTER.SOAP) Then
      ServerFormatterSinkProvider = New SoapServerFormatterSinkProvider(SinkProperties, Nothing)
      ' TypeFilterLevel Full lets the server formatter deserialize every serializable type rather
      ' than only the low-level set.
      DirectCast(ServerFormatterSinkProvider, SoapServerFormatterSinkProvider).TypeFilterLevel = System.Runtime.Serialization.Formatters.TypeFilterLevel.Full
    Else
      ServerFormatterSinkProvider = New BinaryServerFormatterSinkProvider(SinkProperties, Nothing)
      DirectCast(ServerFormatterSinkProvider, BinaryServerFormatterSinkProvider).TypeFilterLevel = System.Runtime.Serialization.Formatters.TypeFilterLevel.Full
    End If
    ServerSinkProvider = ServerFormatterSinkProvider

    ServerEncryptionSinkProvider = New CALNENIX.Transport.Encryption.EncryptionServerChannelSinkProvider(False)
    ServerEncryptionSinkProvider.Next = ServerSinkProvider
    ' The encryption provider becomes the head of the server chain, so its sink gets the raw
    ' request and hands decrypted data to the formatter sink.
    ServerSinkProvider = ServerEncryptionSinkProvider

    If (Formatter = MESSAGE_FORMATTER.SOAP) Then
      ClientFormatterSinkProvider = New SoapClientFormatterSinkProvider()
    Else
      ClientFormatterSinkProvider = New BinaryClientFormatterSinkProvider()
    End If
    ClientSinkProvider = ClientFormatterSinkProvider

    ClientEncrytionSinkProvider = New CALNENIX.Transport.Encryption.EncryptionClientChannelSinkProvider(True)
    ' On the client the formatter comes first and the encryption sink after it, so messages are
    ' serialized before they are encrypted.
    ClientSinkProvider.Next = ClientEncrytionSinkProvider

    ' The client chain is passed by its head, the formatter provider; ClientSinkProvider and
    ' ClientFormatterSinkProvider refer to the same object.
    HTTPChannel = New Channels.Http.HttpChannel(Properties, ClientFormatterSinkProvider, ServerSinkProvider)

    Try
      ' False registers the channel without the built-in remoting security.
      Channels.ChannelServices.RegisterChannel(HTTPChannel, False)
    Catch ex As RemotingException
      ' The Remoting system checks for the chanells that have been registered before.
      ' The check DOES NOT WORK WELL in .NET 1.1 and previous versions of .NET
      ' 'cause the framework is unable to determine the name of a client-only channel if the name isn't set.
      ' So - the only way (except overriding of the Registration methods) is to try/catch -:(
      ' Not the best solution, but at least something...
      If (ex.Message.Contains("already registered") = False) Then
        ' Only a duplicate registration is ignored; any other RemotingException propagates.
        Throw
      End If
    End Try

    CALNENIX.Diagnostics.DiagnosticsServices.DiagnosticsLogging.Debug(Diagnostics.DiagnosticsEventCategory.Cache, "MilerelTCP channel has been created and registered. Port #: {0}.", Port)
  End Sub
End Class
End Namespace
