Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Enumerations.Cryptography
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.ExecutionEnvironment.Security
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Server.UniversalPaymentHandler.Messages

''' <summary>Configuration held in memory, naming the setup strategies of the test's server.</summary>
Public Class TestSettings
  Implements IConfigurationSettings

  Public ReadOnly Values As New Dictionary(Of String, String)
  Private ReadOnly _document As New XmlDocument()

  Public Sub New(ByVal milerelSettingsXml As String)
    _document.LoadXml(milerelSettingsXml)
  End Sub

  Public Function GetValue(ByVal valueName As String) As String Implements IConfigurationSettings.GetValue
    Dim value As String = Nothing
    Values.TryGetValue(valueName, value)
    Return value
  End Function

  Public Function GetSection(ByVal sectionName As String) As XmlElement Implements IConfigurationSettings.GetSection
    Return CType(_document.DocumentElement.SelectSingleNode("./" & sectionName), XmlElement)
  End Function
End Class

''' <summary>
''' Starts the server's dispatcher, the payment services and a TCP channel in this process, and sends the payment requests
''' through the client's remote delivery strategy, with JetPay as the handler and the JetComNet stand-in as its gateway.
''' </summary>
<TestFixture()> Public Class PaymentTests

  <TestFixtureSetUp()> Public Sub StartServer()
    Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    listener.Start()
    Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
    listener.Stop()
    Dim settings As New TestSettings("<MilerelSettings><ExecutionEnvironment>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategySetupStrategy'/>" &
      "<SetupStrategy Path='CALNENIX.Server.PaymentHandler.dll' Name='CALNENIX.Server.PaymentHandler.PaymentServicesSetupStrategy'>" &
      "<PaymentHandler Name='JETPAY' Path='CALNENIX.Server.PaymentHandler.dll' Class='CALNENIX.Server.PaymentHandler.JetPay'/></SetupStrategy>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Transport.Tcp.MilerelRemotingChannelSetupStrategy'><Port>" & port & "</Port><bindTo>127.0.0.1</bindTo></SetupStrategy>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Messaging.ServerSideImplementation.SimpleMessagingServerSetupStrategy'/>" &
      "<SetupStrategy Path='CALNENIX.dll' Name='CALNENIX.Transport.RemoteTransport.RemoteClientDeliveryStrategySetupStrategy'/>" &
      "</ExecutionEnvironment></MilerelSettings>")
    settings.Values("Remoting.ApplicationServer.URI") = "tcp://127.0.0.1:" & port & "/MessagingService.rem"
    GlobalConfigurationSettingsContainer.ConfigurationSettings = settings
    SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy = New DummyAssemblyLoadingStrategy()
    SetUpEnvironmentUtility.SetUp()
  End Sub

  ''' <summary>A request as a client fills it: card number and CVV encrypted, no transaction timeout configured.</summary>
  Private Shared Function Filled(Of T As Request)(ByVal request As T, ByVal cardNumber As String) As T
    request.PaymentHandler = "JetPay"
    request.htPaymentHandler = New Hashtable From {{"PAYMENT HANDLER SERVER", "TEST"}}
    request.htMerchant = New Hashtable()
    request.MerchantLogon = "MERCHANT1"
    request.CustomerFirstName = "Ann"
    request.CustomerLastName = "Lee"
    request.CustomerStreetLine1 = "1 Main Street"
    request.CustomerPostalCode = "12345"
    request.CreditCardNumber = CALNENIX.Common.Encryption.Encrypt(cardNumber, EncyryptionAlgorithms.TripleDES)
    request.CreditCardCVV = CALNENIX.Common.Encryption.Encrypt("123", EncyryptionAlgorithms.TripleDES)
    request.CreditCardExpMonth = "12"
    request.CreditCardExpYear = (Date.Today.Year + 2).ToString()
    request.TransactionAmount = 25.5D
    Return request
  End Function

  Private Shared Function Send(ByVal request As Request) As Response
    Return CType(GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(request), Response)
  End Function

  <Test()> Public Sub SaleWithAValidCardIsApprovedWithAReference()
    Dim response = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.IsNotEmpty(response.TransactionReference)
    Assert.AreEqual(6, response.AuthorizationCode.Length)
  End Sub

  <Test()> Public Sub SaleWithABadCardNumberIsDeclinedWithTheReason()
    Dim response = Send(Filled(New AuthorizationRequest(), "4111111111111112"))
    Assert.AreEqual("FAILED", response.TransactionStatus)
    StringAssert.Contains("Invalid card or account number", response.ResponseMessage)
  End Sub

  <Test()> Public Sub PreSaleThenCaptureIsApproved()
    Dim preSale = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    Dim capture = Filled(New SettlementRequest(), String.Empty)
    capture.AuthReference = preSale.TransactionReference
    Dim response = Send(capture)
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.AreEqual(preSale.AuthorizationCode, response.AuthorizationCode)
  End Sub

  <Test()> Public Sub VoidOfAnAuthorisationIsApprovedAndOfAnUnknownReferenceDeclined()
    Dim preSale = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    Dim voiding = Filled(New VoidAuthorizationRequest(), String.Empty)
    voiding.AuthReference = preSale.TransactionReference
    Dim response = Send(voiding)
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    voiding.AuthReference = "UNKNOWN"
    response = Send(voiding)
    Assert.AreEqual("FAILED", response.TransactionStatus)
    StringAssert.Contains("Unable to locate the original transaction", response.ResponseMessage)
  End Sub

  <Test()> Public Sub CreditToACardIsApproved()
    Dim response = Send(Filled(New CreditRequest(), "5555555555554444"))
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
  End Sub

  <Test()> Public Sub InquiryFindsASaleByItsReference()
    Dim sale = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    Dim inquiry = Filled(New InquireRequest(), String.Empty)
    inquiry.OriginalTransactionReference = sale.TransactionReference
    Dim response = Send(inquiry)
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.AreEqual(sale.AuthorizationCode, response.AuthorizationCode)
  End Sub

  <Test()> Public Sub TokenFromATokenisedSaleCarriesAReferenceTransaction()
    Dim sale = Filled(New AuthorizationRequest(), "4111111111111111")
    sale.TokenizeSale = True
    Dim token = Send(sale).RequestToken
    Assert.IsNotEmpty(token)
    Dim reference = Filled(New ReferenceTransactionRequest(), String.Empty)
    reference.ProfileID = token
    Assert.AreEqual("SUCCESS", Send(reference).TransactionStatus)
  End Sub

  <Test()> Public Sub ECheckSaleUsesTheGivenAccount()
    Dim check = Filled(New eCheckAuthorizationRequest(), String.Empty)
    check.RoutingNumber = "021000021"
    check.AccountNumber = "123456789"
    check.CheckNumber = "1001"
    Assert.AreEqual("SUCCESS", Send(check).TransactionStatus)
    check.RoutingNumber = "021000022"
    StringAssert.Contains("Invalid routing number", Send(check).ResponseMessage)
  End Sub
End Class
