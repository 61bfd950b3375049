' Reads a channel's settings from an XML configuration node, sets the global encryption and
' compression switches, and hands the remaining settings to a TCP or HTTP channel. Unrecognised
' protocol or formatter names fall back to TCP and BINARY. Custom errors are switched off before
' the channel is set up.
Imports CALNENIX.Remoting
Imports CALNENIX.ExecutionEnvironment
Imports System.Collections.Generic
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Http
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Serialization.Formatters


Imports CALNENIX.Transport.Encryption

Namespace Transport.Tcp
<Serializable()> Public Class MilerelRemotingChannelSetupStrategy
  Implements IConfigurableSetupStrategy

  Public Sub SetUp(xmlNode As System.Xml.XmlNode) Implements IConfigurableSetupStrategy.SetUp
    Dim Port As Integer
    Dim Formatter As String
    Dim ConfiguredChannelProperties As IDictionary
    Dim Channel As IMilerelChannel
    Dim ChannelNode As System.Xml.XmlNode
    Dim Protocol As String

    ' Defaults used when a node is absent: binary formatter, port 0, TCP.
    Formatter = "BINARY"
    Port = 0
    Protocol = "TCP"

    ConfiguredChannelProperties = New Hashtable()

    For Each ChannelNode In xmlNode.SelectNodes("./*")
      If (String.Compare("Port", ChannelNode.Name, True) = 0) Then
        ' Convert.ToInt32 throws on non-numeric text, which ends SetUp before any channel is
        ' created.
        Port = Convert.ToInt32(ChannelNode.InnerText)
      ElseIf (String.Compare("Formatter", ChannelNode.Name, True) = 0) Then
        Formatter = ChannelNode.InnerText.ToUpper
      ElseIf (String.Compare("Protocol", ChannelNode.Name, True) = 0) Then
        Protocol = ChannelNode.InnerText.ToUpper
      Else
        If (String.Compare("Encrypted", ChannelNode.Name, True) = 0) Then
          Try
            CALNENIX.Remoting.Globals.Encrypt = Convert.ToBoolean(ChannelNode.InnerText)
          Catch ex As Exception
            ' An unparsable Encrypted value turns encryption on, while an unparsable Compressed
            ' value below leaves compression off.
            CALNENIX.Remoting.Globals.Encrypt = True
          End Try
        ElseIf (String.Compare("Compressed", ChannelNode.Name, True) = 0) Then
          Try
            CALNENIX.Remoting.Globals.Compress = Convert.ToBoolean(ChannelNode.InnerText)
          Catch ex As Exception
            CALNENIX.Remoting.Globals.Compress = False
          End Try
        End If
        ' Every node other than Port, Formatter and Protocol, including Encrypted and Compressed,
        ' is also passed to the channel as a property.
        ConfiguredChannelProperties(ChannelNode.Name) = ChannelNode.InnerText
      End If
    Next

    ' Example: Protocol "UDP" gives a MilerelTcpChannel; only "HTTP" selects the HTTP channel.
    If ((Protocol <> "TCP") AndAlso (Protocol <> "HTTP")) Then
      Channel = New MilerelTcpChannel
    ElseIf (Protocol = "HTTP") Then
      Channel = New HTTP.MilerelHTTPChannel
    Else
      Channel = New MilerelTcpChannel
    End If

    Try
      If (RemotingConfiguration.CustomErrorsMode <> CustomErrorsModes.Off) Then
        ' With custom errors off, full exception details go back to remote callers; a failure to
        ' change the mode is ignored.
        RemotingConfiguration.CustomErrorsMode = CustomErrorsModes.Off
      End If

    Catch ex As Exception
    End Try

    ' Any formatter other than SOAP, such as "XML", is set up as BINARY.
    If ((Formatter <> "BINARY") AndAlso (Formatter <> "SOAP")) Then
      Channel.Setup(ConfiguredChannelProperties, Port, MESSAGE_FORMATTER.BINARY)
    ElseIf (Formatter = "SOAP") Then
      Channel.Setup(ConfiguredChannelProperties, Port, MESSAGE_FORMATTER.SOAP)
    Else
      Channel.Setup(ConfiguredChannelProperties, Port, MESSAGE_FORMATTER.BINARY)
    End If
  End Sub
End Class
End Namespace
