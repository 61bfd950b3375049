' Core framework tests covering message dispatch by type name, the ordered run of configured setup
' strategies, password hash derivation, the seat parameter line, exact stream copies and a
' repeating timer service. Echo and LoudEcho are the test messages. EchoConsumer answers each one
' with its text prefixed. DispatchingTests registers two consumers on the shared dispatcher
' singleton, and RemotingTests also relies on that registration. SetUpEnvironmentTests swaps the
' global configuration for each test and restores it afterwards. RecordingStrategy writes each Tag
' it runs into a shared list, so the test can check the order of the runs.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.ExecutionEnvironment.Security
Imports CALNENIX.ExecutionEnvironment.TimerBasedServicing
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Shared.Algorithms

Namespace Dispatched
  ''' <summary>
  ''' Messages are marked Serializable because the remoting tests send them through binary
  ''' formatting.
  ''' </summary>
  <Serializable()> Public Class Echo
    Implements IMessage
    Public Text As String
  End Class

  ''' <summary>
  ''' LoudEcho inherits Echo, so EchoConsumer's cast to Echo works for it too.
  ''' </summary>
  <Serializable()> Public Class LoudEcho
    Inherits Echo
  End Class
End Namespace

Public Class EchoConsumer
  Implements ISynchronousMessageProcessor
  Public ReadOnly Prefix As String
  Public Sub New(ByVal prefix As String)
    Me.Prefix = prefix
  End Sub
  Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
    ' The reply is always a plain Echo, even for a LoudEcho; any message that is not an Echo makes
    ' the cast throw.
    Return New Dispatched.Echo With {.Text = Prefix & CType(message, Dispatched.Echo).Text}
  End Function
End Class

''' <summary>Records the order in which the environment runs the setup strategies.</summary>
Public Class RecordingStrategy
  Implements IConfigurableSetupStrategy
  ''' <summary>
  ''' Shared across all runs, so each test clears it before running the environment.
  ''' </summary>
  Public Shared ReadOnly Seen As New List(Of String)
  Public Sub SetUp(ByVal node As System.Xml.XmlNode) Implements IConfigurableSetupStrategy.SetUp
    ' Each configured entry needs a Tag attribute; without one, Attributes returns Nothing and the
    ' call throws.
    Seen.Add(node.Attributes("Tag").Value)
  End Sub
End Class

<TestFixture()> Public Class DispatchingTests

  <TestFixtureSetUp()> Public Sub RegisterConsumers()
    ' The dispatcher is a singleton and Associate rejects a name registered twice, so a guard
    ' keeps a second call, as RemotingTests makes, from throwing.
    If DictionaryBasedMessageDispatchingStrategy.Instance.FindConsumer(New Dispatched.Echo()) Is Nothing Then
      ' Registered under the namespace, so any message type in Dispatched without a longer
      ' matching key goes to this consumer.
      DictionaryBasedMessageDispatchingStrategy.Instance.Associate(New EchoConsumer("echo:"), GetType(Dispatched.Echo).Namespace)
      ' The full type name is a longer dotted prefix than the namespace, so LoudEcho goes here and
      ' Echo does not.
      DictionaryBasedMessageDispatchingStrategy.Instance.Associate(New EchoConsumer("LOUD:"), GetType(Dispatched.LoudEcho).FullName)
    End If
  End Sub

  <Test()> Public Sub LongestDottedPrefixChoosesTheConsumer()
    Dim dispatcher = DictionaryBasedMessageDispatchingStrategy.Instance
    Assert.AreEqual("echo:hi", CType(dispatcher.ProcessSync(New Dispatched.Echo With {.Text = "hi"}), Dispatched.Echo).Text)
    Assert.AreEqual("LOUD:hi", CType(dispatcher.ProcessSync(New Dispatched.LoudEcho With {.Text = "hi"}), Dispatched.Echo).Text)
  End Sub

  <Test(), ExpectedException(GetType(ConsumerAlreadyRegisteredException))> Public Sub SecondRegistrationOfOneNameThrows()
    ' The LoudEcho name is already associated in the fixture setup, so this second registration
    ' throws.
    DictionaryBasedMessageDispatchingStrategy.Instance.Associate(New EchoConsumer("again:"), GetType(Dispatched.LoudEcho).FullName)
  End Sub

  <Test()> Public Sub UnknownMessageRaisesConsumerNotFoundThatSurvivesSerialization()
    Dim caught As Exception = Nothing
    Try
      ' MessageWithAccessToken lies outside the Dispatched namespace, so no registered key is a
      ' prefix of its name.
      DictionaryBasedMessageDispatchingStrategy.Instance.ProcessSync(New Messaging.Authentication.MessageWithAccessToken())
    Catch ex As ConsumerNotFoundException
      caught = ex
    End Try
    Assert.IsNotNull(caught)
    ' The exception is written out and read back with binary formatting, and its message must
    ' still name the message type.
    Dim formatter As New BinaryFormatter()
    Using stream As New MemoryStream()
      formatter.Serialize(stream, caught)
      stream.Position = 0
      Dim copy = CType(formatter.Deserialize(stream), ConsumerNotFoundException)
      StringAssert.Contains("MessageWithAccessToken", copy.Message)
    End Using
  End Sub
End Class

<TestFixture()> Public Class SetUpEnvironmentTests
  ''' <summary>
  ''' Holds the configuration in force before each test, so that Restore can put it back.
  ''' </summary>
  Private _previous As IConfigurationSettings

  <SetUp()> Public Sub Remember()
    _previous = GlobalConfigurationSettingsContainer.ConfigurationSettings
    ' Replaces assembly loading with the dummy strategy so the strategies named in the test
    ' settings can be loaded.
    SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy = New DummyAssemblyLoadingStrategy()
  End Sub

  <TearDown()> Public Sub Restore()
    GlobalConfigurationSettingsContainer.ConfigurationSettings = _previous
  End Sub

  Private Shared Sub RunWith(ByVal strategies As String)
    GlobalConfigurationSettingsContainer.ConfigurationSettings = New TestSettings("<MilerelSettings><ExecutionEnvironment>" & strategies & "</ExecutionEnvironment></MilerelSettings>")
    SetUpEnvironmentUtility.SetUp()
  End Sub

  <Test()> Public Sub StrategiesRunInDocumentOrder()
    RecordingStrategy.Seen.Clear()
    ' The same class appears twice with different tags, and Seen must list the tags in document
    ' order.
    RunWith("<SetupStrategy Path='CALNENIX.Tests.dll' Name='CALNENIX.Tests.RecordingStrategy' Tag='first'/>" &
            "<SetupStrategy Path='CALNENIX.Tests.dll' Name='CALNENIX.Tests.RecordingStrategy' Tag='second'/>")
    CollectionAssert.AreEqual(New String() {"first", "second"}, RecordingStrategy.Seen)
  End Sub

  <Test()> Public Sub EntriesWithoutPathOrNameAreRejectedBeforeAnythingRuns()
    RecordingStrategy.Seen.Clear()
    ' One entry lacks Path and the other lacks Name; both are rejected.
    Assert.Throws(Of InvalidConfigurationException)(Sub() RunWith("<SetupStrategy Name='CALNENIX.Tests.RecordingStrategy' Tag='x'/>"))
    Assert.Throws(Of InvalidConfigurationException)(Sub() RunWith("<SetupStrategy Path='CALNENIX.Tests.dll' Tag='x'/>"))
    ' Seen stays empty, so the entries are checked before any strategy is run.
    Assert.IsEmpty(RecordingStrategy.Seen)
  End Sub

  <Test()> Public Sub StrategyOfTheWrongKindNamesItself()
    ' The named class does not implement IConfigurableSetupStrategy, and the error message starts
    ' with the class and the assembly it came from.
    Dim ex = Assert.Throws(Of InvalidConfigurationException)(Sub() RunWith("<SetupStrategy Path='CALNENIX.Tests.dll' Name='CALNENIX.Tests.SetUpEnvironmentTests'/>"))
    StringAssert.StartsWith("The setup strategy CALNENIX.Tests.SetUpEnvironmentTests from assembly CALNENIX.Tests.dll", ex.Message)
  End Sub
End Class

<TestFixture()> Public Class SecurityTests

  <Test()> Public Sub NetworkHashIsTheSaltedHashOfThePasswordHash()
    Dim salt = GeneralUtilityFunctions.GenerateSalt()
    Dim stored = PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, "jdoe", "secret")
    ' Expected value: HMACSHA1 keyed with the UTF-32 password, over the UTF-32 login, gives the
    ' stored hash; HMACSHA1 keyed with the salt, over that stored hash, gives the network hash.
    Dim expected = New HMACSHA1(salt).ComputeHash(New HMACSHA1(Encoding.UTF32.GetBytes("secret")).ComputeHash(Encoding.UTF32.GetBytes("jdoe")))
    CollectionAssert.AreEqual(expected, PasswordHashsumCalculationHelper.CalculateNetworkHashsum(stored, salt))
    ' A password that differs only in letter case gives a different stored hash.
    CollectionAssert.AreNotEqual(stored, PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, "jdoe", "Secret"))
  End Sub

  <Test()> Public Sub DatabaseSaltChangesTheStoredHash()
    Dim unsalted = PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, "jdoe", "secret")
    ' A database salt, here even a three-byte one, changes the stored hash, and two different
    ' salts give two different hashes.
    Dim salted = PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(New Byte() {1, 2, 3}, "jdoe", "secret")
    CollectionAssert.AreNotEqual(unsalted, salted)
    CollectionAssert.AreNotEqual(salted, PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(New Byte() {4, 5, 6}, "jdoe", "secret"))
  End Sub

  <Test()> Public Sub QuotesAndEmptyFieldsAreRefused()
    ' A quote in the login is refused with a security exception, and an empty password is refused
    ' with an argument exception.
    Assert.Throws(Of ApplicationSecurityException)(Sub() PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, "j'doe", "secret"))
    Assert.Throws(Of ArgumentException)(Sub() PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, "jdoe", ""))
  End Sub

  <Test()> Public Sub SeatParameterLineJoinsTheSeatFieldsInOrder()
    Dim seat As New SeatInformation With {.AppTypeName = "APP", .AssociationName = "ASSOC", .ClientGuid = "G", .VersionName = "V1", .EnvironmentName = "PROD", .Login = "jdoe"}
    ' Fields are joined by _--#--_ in a fixed order; the property left unset in the initializer
    ' shows as an empty slot between V1 and PROD.
    Assert.AreEqual("APP_--#--_ASSOC_--#--_G_--#--_V1_--#--__--#--_PROD_--#--_jdoe", seat.AssembleParameterLine())
  End Sub
End Class

<TestFixture()> Public Class UtilityTests

  <Test()> Public Sub CopyOfExactlyNBytesLeavesTheRestUnread()
    Dim input As New MemoryStream(New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10})
    Dim output As New MemoryStream()
    ' Exactly four bytes are copied and the input stops at position 4, so six bytes remain, and
    ' asking for seven ends in EndOfStreamException.
    GeneralUtilityFunctions.CopyStreamToStream(input, output, 4)
    CollectionAssert.AreEqual(New Byte() {1, 2, 3, 4}, output.ToArray())
    Assert.AreEqual(4, input.Position)
    Assert.Throws(Of EndOfStreamException)(Sub() GeneralUtilityFunctions.CopyStreamToStream(input, New MemoryStream(), 7))
  End Sub

  <Test()> Public Sub TimerBasedServiceRunsItsCallbackRepeatedly()
    Dim ticks As Integer = 0
    ' The callback increments through Interlocked because it runs on timer threads while the test
    ' thread reads the count.
    Dim manager As New TimerBasedServiceManager("counter", Nothing, Sub(state) Interlocked.Increment(ticks), 100)
    Thread.Sleep(1000)
    ' Keeps the manager reachable through the sleep, so its timer cannot be collected before the
    ' count is checked.
    GC.KeepAlive(manager)
    Assert.GreaterOrEqual(ticks, 3)
  End Sub
End Class
