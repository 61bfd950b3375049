' Runs the messaging server inside the test process and reaches it through real channels: TCP and
' HTTP on free loopback ports. StartServer registers the echo consumers and temporarily installs
' settings that list the setup strategies in order: dispatcher, both channels, messaging server,
' and the client delivery strategy. RemotingTests then pings over TCP with every mix of encryption
' and compression, over HTTP, asynchronously and through the in-process zero transport. HostTests
' starts the server executable under mono from a config written to a temp folder. AnsweringSink
' stands in for the transport beneath the client's encryption so that KeyExchangeTests can check
' how key answers are read.
Imports System.IO
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.Threading
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.ExecutionEnvironment.Security
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Remoting
Imports CALNENIX.Transport.Encryption
Imports CALNENIX.Transport.RemoteTransport

Public Class WaitingHandler
  Implements IResponseMessageHandler
  ''' <summary>
  ''' Set only after Provider is assigned, so a thread released by WaitOne sees the provider.
  ''' </summary>
  Public ReadOnly Done As New ManualResetEvent(False)
  Public Provider As IMessageProvider
  Public Sub Process(ByVal message As IMessage, ByVal responseProvider As IMessageProvider) Implements IResponseMessageHandler.Process
    Provider = responseProvider
    Done.Set()
  End Sub
End Class

''' <summary>
''' Runs the server's setup strategies in this process, with a TCP and an HTTP channel on free loopback ports, and sends
''' messages to it through the client's remote delivery strategy.
''' </summary>
<TestFixture()> Public Class RemotingTests
  Private _tcpPort, _httpPort As Integer

  <TestFixtureSetUp()> Public Sub StartServer()
    ' Reuses the dispatching fixture's registration; its guard makes the call harmless if that
    ' fixture has already run.
    Call New DispatchingTests().RegisterConsumers()
    ' Generates the asymmetric key before any setup strategy starts.
    Call New CALNENIX.Transport.Encryption.MilerelAsymmetricEncryption().GeneratePublicKey()
    _tcpPort = TestSettings.FreePort()
    _httpPort = TestSettings.FreePort()
    ' Strategies run in document order, so the dispatcher exists before the server, and the client
    ' delivery strategy is set up last.
    Dim settings As New TestSettings("<MilerelSettings><ExecutionEnvironment>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategySetupStrategy'/>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Transport.Tcp.MilerelRemotingChannelSetupStrategy'><Port>" & _tcpPort & "</Port><bindTo>127.0.0.1</bindTo></SetupStrategy>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Transport.Tcp.MilerelRemotingChannelSetupStrategy'><Protocol>HTTP</Protocol><Port>" & _httpPort & "</Port><bindTo>127.0.0.1</bindTo></SetupStrategy>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Messaging.ServerSideImplementation.SimpleMessagingServerSetupStrategy'/>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Transport.RemoteTransport.RemoteClientDeliveryStrategySetupStrategy'/>" &
      "</ExecutionEnvironment></MilerelSettings>")
    ' This URI points the client delivery strategy at the TCP channel, so PingOverTcp and the
    ' async test go over TCP.
    settings.Values("Remoting.ApplicationServer.URI") = "tcp://127.0.0.1:" & _tcpPort & "/MessagingService.rem"
    Dim previous = GlobalConfigurationSettingsContainer.ConfigurationSettings
    ' The test settings are in force only while the setup strategies run; Finally restores the
    ' previous settings even if the setup throws.
    GlobalConfigurationSettingsContainer.ConfigurationSettings = settings
    SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy = New DummyAssemblyLoadingStrategy()
    Try
      SetUpEnvironmentUtility.SetUp()
    Finally
      GlobalConfigurationSettingsContainer.ConfigurationSettings = previous
    End Try
  End Sub

  <TearDown()> Public Sub PlainWire()
    ' Resets the shared wire flags, so one test case's encryption or compression does not carry
    ' into the next test.
    Globals.Encrypt = False
    Globals.Compress = False
  End Sub

  ''' <summary>
  ''' The four cases cover every pairing of encryption and compression.
  ''' </summary>
  <TestCase(False, False), TestCase(True, False), TestCase(False, True), TestCase(True, True)>
  Public Sub PingOverTcp(ByVal encrypt As Boolean, ByVal compress As Boolean)
    Globals.Encrypt = encrypt
    Globals.Compress = compress
    Dim reply = GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New Dispatched.Echo With {.Text = "ping"})
    Assert.AreEqual("echo:ping", CType(reply, Dispatched.Echo).Text)
  End Sub

  <Test()> Public Sub PingOverHttp()
    ' Built directly from the HTTP URI, so it bypasses the global delivery strategy, and the
    ' LoudEcho key picks the LOUD consumer.
    Dim reply = New RemoteClientDeliveryStrategy("http://127.0.0.1:" & _httpPort & "/MessagingService.rem").ProcessSync(New Dispatched.LoudEcho With {.Text = "ping"})
    Assert.AreEqual("LOUD:ping", CType(reply, Dispatched.Echo).Text)
  End Sub

  <Test()> Public Sub AsyncDeliveryAnswersThroughTheHandlerAndCarriesServerErrors()
    Dim handler As New WaitingHandler()
    GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessAsync(New Dispatched.Echo With {.Text = "later"}, handler)
    ' Waits up to ten seconds for the handler; a false result means no answer arrived.
    Assert.IsTrue(handler.Done.WaitOne(10000))
    Assert.AreEqual("echo:later", CType(handler.Provider.GetResponseOrRaiseException(), Dispatched.Echo).Text)

    handler = New WaitingHandler()
    GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessAsync(New Messaging.Authentication.MessageWithAccessToken(), handler)
    Assert.IsTrue(handler.Done.WaitOne(10000))
    ' The server's failure to find a consumer is carried back and raised again when the response
    ' is read.
    Assert.Throws(Of ConsumerNotFoundException)(Sub() handler.Provider.GetResponseOrRaiseException())
  End Sub

  <Test()> Public Sub ZeroTransportDeliversInProcess()
    Dim zero As New CALNENIX.Transport.ZeroTransport.ZeroClientDeliveryStrategy()
    Assert.AreEqual("echo:here", CType(zero.ProcessSync(New Dispatched.Echo With {.Text = "here"}), Dispatched.Echo).Text)
    Dim handler As New WaitingHandler()
    zero.ProcessAsync(New Dispatched.Echo With {.Text = "there"}, handler)
    ' Provider is read without waiting, so the test relies on the zero transport calling the
    ' handler before ProcessAsync returns.
    Assert.AreEqual("echo:there", CType(handler.Provider.GetResponseOrRaiseException(), Dispatched.Echo).Text)
  End Sub
End Class

''' <summary>
''' Starts the server program itself from a configuration written for the test, and sends it a message it has no consumer for.
''' </summary>
<TestFixture()> Public Class HostTests

  ''' <summary>
  ''' Copies the server executable and library into the folder, overwriting older copies, and writes
  ''' a config whose MilerelSettings section holds the given strategies. It then starts the server
  ''' under mono with all three standard streams redirected.
  ''' </summary>
  Private Shared Function StartHost(ByVal folder As String, ByVal strategies As String) As Process
    Directory.CreateDirectory(folder)
    For Each name In New String() {"CALNENIXServer.exe", "CALNENIX.dll"}
      File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(folder, name), True)
    Next
    File.WriteAllText(Path.Combine(folder, "CALNENIXServer.exe.config"),
      "<configuration><configSections><section name='MilerelSettings' type='CALNENIX.ApplicationSettings.DotNetConfigurationSettingsProxy.ApplicationSettingsReader, CALNENIX'/></configSections>" &
      "<MilerelSettings><ExecutionEnvironment>" & strategies & "</ExecutionEnvironment></MilerelSettings></configuration>")
    Dim info As New ProcessStartInfo("mono", "CALNENIXServer.exe") With {.WorkingDirectory = folder, .UseShellExecute = False,
      .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
    Return Process.Start(info)
  End Function

  <Test()> Public Sub ServerStartsFromItsConfigAndAnswers()
    ' The port goes into the folder name, so separate runs use separate folders.
    Dim port = TestSettings.FreePort()
    Dim host = StartHost(Path.Combine(Path.GetTempPath(), "calnenix-host-" & port),
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategySetupStrategy'/>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Transport.Tcp.MilerelRemotingChannelSetupStrategy'><Port>" & port & "</Port><bindTo>127.0.0.1</bindTo><machineName>127.0.0.1</machineName></SetupStrategy>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Messaging.ServerSideImplementation.SimpleMessagingServerSetupStrategy'/>")
    ' The client's own channel, as its configuration would register it.
    Call New CALNENIX.Transport.Tcp.MilerelTcpChannel().Setup(New Hashtable(), 0, CALNENIX.Transport.MESSAGE_FORMATTER.BINARY)
    Try
      ' The first output line announces the listening URI, so reading it also waits until the
      ' server is ready.
      Assert.AreEqual("CALNENIX server ready at tcp://127.0.0.1:" & port & "/MessagingService.rem", host.StandardOutput.ReadLine())
      Dim client As New RemoteClientDeliveryStrategy("tcp://127.0.0.1:" & port & "/MessagingService.rem")
      Assert.Throws(Of ConsumerNotFoundException)(Sub() client.ProcessSync(New Messaging.Authentication.MessageWithAccessToken()))
    Finally
      ' Closing standard input is how the host is told to stop, and a clean stop must give exit
      ' code 0.
      host.StandardInput.Close()
      Assert.IsTrue(host.WaitForExit(10000))
    End Try
    Assert.AreEqual(0, host.ExitCode)
  End Sub

  <Test()> Public Sub MissingStrategyClassStopsTheStartWithItsName()
    Dim host = StartHost(Path.Combine(Path.GetTempPath(), "calnenix-host-bad"),
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.NoSuchSetupStrategy'/>")
    ' Standard error is read to the end before waiting, so a full error pipe cannot block the
    ' exiting process.
    Dim errors = host.StandardError.ReadToEnd()
    Assert.IsTrue(host.WaitForExit(10000))
    ' A strategy class that cannot be found ends the host with exit code 1 and its name on
    ' standard error.
    Assert.AreEqual(1, host.ExitCode)
    StringAssert.Contains("CALNENIX.NoSuchSetupStrategy", errors)
  End Sub
End Class

''' <summary>
''' Stands for the transport sink under the client's encryption sink: answers every request with a code byte and one
''' serialized object, as the server's encryption sink does, and keeps the request's first byte read from where the
''' stream stands, as a transport sink sends it.
''' </summary>
Public Class AnsweringSink
  Implements IClientChannelSink
  ''' <summary>
  ''' Holds the answer as one code byte followed by the binary-serialized content.
  ''' </summary>
  Private ReadOnly _answer As Byte()
  ''' <summary>
  ''' Stays -1 until a request arrives; after that it holds the request's first byte, or -1 if the
  ''' stream was empty.
  ''' </summary>
  Public RequestCode As Integer = -1

  Public Sub New(ByVal code As Byte, ByVal content As Object)
    Dim stream As New MemoryStream()
    stream.WriteByte(code)
    Call New BinaryFormatter().Serialize(stream, content)
    _answer = stream.ToArray()
  End Sub

  Public Sub ProcessMessage(ByVal msg As Runtime.Remoting.Messaging.IMessage, ByVal requestHeaders As ITransportHeaders, ByVal requestStream As Stream, ByRef responseHeaders As ITransportHeaders, ByRef responseStream As Stream) Implements IClientChannelSink.ProcessMessage
    ' Reads from the stream's current position, as a transport sink would send it, without
    ' rewinding.
    RequestCode = requestStream.ReadByte()
    responseStream = New MemoryStream(_answer)
  End Sub

  Public Sub AsyncProcessRequest(ByVal sinkStack As IClientChannelSinkStack, ByVal msg As Runtime.Remoting.Messaging.IMessage, ByVal headers As ITransportHeaders, ByVal stream As Stream) Implements IClientChannelSink.AsyncProcessRequest
    ' Only the synchronous path is used by the key request.
    Throw New NotSupportedException()
  End Sub

  Public Sub AsyncProcessResponse(ByVal sinkStack As IClientResponseChannelSinkStack, ByVal state As Object, ByVal headers As ITransportHeaders, ByVal stream As Stream) Implements IClientChannelSink.AsyncProcessResponse
    Throw New NotSupportedException()
  End Sub

  Public Function GetRequestStream(ByVal msg As Runtime.Remoting.Messaging.IMessage, ByVal headers As ITransportHeaders) As Stream Implements IClientChannelSink.GetRequestStream
    Return Nothing
  End Function

  Public ReadOnly Property NextChannelSink As IClientChannelSink Implements IClientChannelSink.NextChannelSink
  Public ReadOnly Property Properties As IDictionary Implements IChannelSinkBase.Properties
End Class

<TestFixture()> Public Class KeyExchangeTests

  ''' <summary>
  ''' A key request must send code 0. An answer with code 1 must hold a key blob and code 2 an
  ''' exception. Any other content ends in SerializationException.
  ''' </summary>
  <Test()> Public Sub TheKeyAnswerIsReadOnlyAsAKeyOrAnException()
    Dim encryption As New MilerelAsymmetricEncryption()
    ' ExportCspBlob(False) exports only the public part, so the key read back must be public-only.
    Dim sink As New AnsweringSink(1, New RSACryptoServiceProvider(1024).ExportCspBlob(False))
    Assert.IsTrue(encryption.RequestPublicKey(Nothing, sink).PublicOnly)
    Assert.AreEqual(0, sink.RequestCode)
    ' Code 2 carrying an exception makes RequestPublicKey throw that exception.
    Assert.Throws(Of UnknownRequestTypeException)(Sub() encryption.RequestPublicKey(Nothing, New AnsweringSink(2, New UnknownRequestTypeException())))
    Assert.Throws(Of SerializationException)(Sub() encryption.RequestPublicKey(Nothing, New AnsweringSink(2, New Version(1, 0))))
    Assert.Throws(Of SerializationException)(Sub() encryption.RequestPublicKey(Nothing, New AnsweringSink(1, New Version(1, 0))))
  End Sub
End Class
