' Exercises the payment handler end to end. Each test builds a request with Filled, sends it
' synchronously through Send, and asserts on the returned Response's status, message, reference or
' codes. Filled gives every request type the same merchant, customer and card fields, with the
' card number and CVV encrypted before sending. Tests then override only the fields that
' distinguish their case. Capture, void, manual authorisation, inquiry, verification and reference
' transactions all send a sale first, because they carry that sale's TransactionReference or
' token.
Imports CALNENIX.Enumerations.Cryptography
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Server.UniversalPaymentHandler.Messages

''' <summary>
''' 001's test server (linked TestEnvironment.vb, TestUsers.vb) with the payment services, JetPay as the handler and the
''' JetComNet stand-in as its gateway.
''' </summary>
Partial Public Class TestEnvironment
  ''' <summary>
  ''' Appends one setup strategy to the strategies text built by the shared test environment. Its
  ''' XML argument names the handler class that the payment services load under the name JETPAY.
  ''' serverConfig is left unchanged.
  ''' </summary>
  Private Shared Sub AddServices(ByRef strategies As String, ByRef serverConfig As String)
    strategies &= Strategy("CALNENIX.Server.PaymentHandler.dll", "CALNENIX.Server.PaymentHandler.PaymentServicesSetupStrategy",
      "<PaymentHandler Name='JETPAY' Path='CALNENIX.Server.PaymentHandler.dll' Class='CALNENIX.Server.PaymentHandler.JetPay'/>")
  End Sub
End Class

''' <summary>
''' The payment requests go from the client side as the logged-in seat, over TCP, through the server's authentication
''' proxy to the payment consumer.
''' </summary>
<TestFixture()> Public Class PaymentTests

  ''' <summary>A request as a client fills it: card number and CVV encrypted, no transaction timeout configured.</summary>
  Private Shared Function Filled(Of T As Request)(ByVal request As T, ByVal cardNumber As String) As T
    ' Every request type gets the same handler, merchant and customer fields, so a test sets only
    ' what differs for its case.
    request.PaymentHandler = "JetPay"
    request.htPaymentHandler = New Hashtable From {{"PAYMENT HANDLER SERVER", "TEST"}}
    request.htMerchant = New Hashtable()
    request.MerchantLogon = "MERCHANT1"
    request.CustomerFirstName = "Ann"
    request.CustomerLastName = "Lee"
    request.CustomerStreetLine1 = "1 Main Street"
    request.CustomerPostalCode = "12345"
    ' The card number and CVV are encrypted with TripleDES as a client would send them. An empty
    ' cardNumber is still encrypted, and that is how follow-up requests referring to an earlier
    ' transaction are filled.
    request.CreditCardNumber = CALNENIX.Common.Encryption.Encrypt(cardNumber, EncyryptionAlgorithms.TripleDES)
    request.CreditCardCVV = CALNENIX.Common.Encryption.Encrypt("123", EncyryptionAlgorithms.TripleDES)
    request.CreditCardExpMonth = "12"
    ' The expiry year is computed from today: run in year Y, it is Y+2, so the card is unexpired
    ' whenever the suite runs.
    request.CreditCardExpYear = (Date.Today.Year + 2).ToString()
    request.TransactionAmount = 25.5D
    Return request
  End Function

  ''' <summary>
  ''' Sends through the global delivery strategy's processor and waits for the reply. The cast
  ''' assumes every payment request gets a Response back, so any other reply type fails the test
  ''' with an InvalidCastException.
  ''' </summary>
  Private Shared Function Send(ByVal request As Request) As Response
    Return CType(GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(request), Response)
  End Function

  <Test()> Public Sub SaleWithAValidCardIsApprovedWithAReference()
    Dim response = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    ' The authorization log is passed as the assertion message, so a failing run shows it.
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.IsNotEmpty(response.TransactionReference)
    Assert.AreEqual(6, response.AuthorizationCode.Length)
  End Sub

  <Test()> Public Sub SaleWithABadCardNumberOrAnExpiredCardIsDeclinedWithTheReason()
    ' This number differs from the approved one only in its last digit, and the handler reports it
    ' as an invalid card.
    Dim response = Send(Filled(New AuthorizationRequest(), "4111111111111112"))
    Assert.AreEqual("FAILED", response.TransactionStatus)
    StringAssert.Contains("Invalid card or account number", response.ResponseMessage)

    Dim expired = Filled(New AuthorizationRequest(), "4111111111111111")
    ' Setting last year's expiry on an otherwise approved card isolates the expiry check.
    expired.CreditCardExpYear = (Date.Today.Year - 1).ToString()
    response = Send(expired)
    Assert.AreEqual("FAILED", response.TransactionStatus)
    StringAssert.Contains("Expired card or invalid expiration date", response.ResponseMessage)
  End Sub

  <Test()> Public Sub PreSaleThenCaptureIsApproved()
    Dim preSale = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    ' A capture sends no card: an empty number is encrypted and the sale is found by
    ' AuthReference. The captured authorization code must equal the pre-sale's.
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
    ' The same request object is reused with an unknown reference, so the failure comes from the
    ' reference lookup and not from the card fields it still carries.
    voiding.AuthReference = "UNKNOWN"
    response = Send(voiding)
    Assert.AreEqual("FAILED", response.TransactionStatus)
    StringAssert.Contains("Unable to locate the original transaction", response.ResponseMessage)
  End Sub

  <Test()> Public Sub ManualAuthorisationOfAnAuthorisationIsApprovedWithTheVerbalCode()
    Dim preSale = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    Dim manual = Filled(New ManualAuthorizationRequest(), "4111111111111111")
    manual.AuthReference = preSale.TransactionReference
    ' The verbal code supplied here comes back as the authorization code.
    manual.VerbalAuthorizationCode = "VA2468"
    Dim response = Send(manual)
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.AreEqual("VA2468", response.AuthorizationCode)
    Assert.IsNotEmpty(response.TransactionReference)
  End Sub

  <Test()> Public Sub RecurringBillingOnACardIsApproved()
    Dim billing = Filled(New RecurringBillingRequest(), "5555555555554444")
    billing.Action = "A"
    billing.ProfileName = "Annual dues"
    ' The installment start is tomorrow, so it always lies after the run date. The other recurring
    ' fields are passed as given.
    billing.InstallmentBeginDate = Date.Today.AddDays(1)
    billing.PayPeriod = "MONT"
    billing.Term = 12
    Dim response = Send(billing)
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.IsNotEmpty(response.TransactionReference)
  End Sub

  <Test()> Public Sub AccountVerificationOfAGoodCardIsApprovedAndOfABadCardDeclined()
    Dim sale = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    Dim verification = Filled(New AccountVerificationRequest(), "4111111111111111")
    ' Verification refers to the earlier sale. The same request is then resent with a card that
    ' fails the number check and is declined, so the card is validated even when the original
    ' reference is valid.
    verification.OriginalTransactionReference = sale.TransactionReference
    Dim response = Send(verification)
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.IsNotEmpty(response.TransactionReference)
    verification.CreditCardNumber = CALNENIX.Common.Encryption.Encrypt("4111111111111112", EncyryptionAlgorithms.TripleDES)
    response = Send(verification)
    Assert.AreEqual("FAILED", response.TransactionStatus)
    StringAssert.Contains("Invalid card or account number", response.ResponseMessage)
  End Sub

  <Test()> Public Sub CreditToACardIsApproved()
    Dim response = Send(Filled(New CreditRequest(), "5555555555554444"))
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
  End Sub

  <Test()> Public Sub InquiryFindsASaleByItsReference()
    Dim sale = Send(Filled(New AuthorizationRequest(), "4111111111111111"))
    ' An inquiry sends no card. The returned authorization code must equal the sale's, which shows
    ' the original was found by reference.
    Dim inquiry = Filled(New InquireRequest(), String.Empty)
    inquiry.OriginalTransactionReference = sale.TransactionReference
    Dim response = Send(inquiry)
    Assert.AreEqual("SUCCESS", response.TransactionStatus, response.AuthorizationLog)
    Assert.AreEqual(sale.AuthorizationCode, response.AuthorizationCode)
  End Sub

  <Test()> Public Sub TokenFromATokenisedSaleCarriesAReferenceTransaction()
    Dim sale = Filled(New AuthorizationRequest(), "4111111111111111")
    ' TokenizeSale makes the sale reply carry a RequestToken. Passed as ProfileID, that token is
    ' all the reference transaction adds to the common fields.
    sale.TokenizeSale = True
    Dim token = Send(sale).RequestToken
    Assert.IsNotEmpty(token)
    Dim reference = Filled(New ReferenceTransactionRequest(), String.Empty)
    reference.ProfileID = token
    Assert.AreEqual("SUCCESS", Send(reference).TransactionStatus)
  End Sub

  <Test()> Public Sub ECheckSaleUsesTheGivenAccount()
    ' An eCheck needs routing, account and check numbers. Changing only the routing number's last
    ' digit is enough to get the routing-number rejection.
    Dim check = Filled(New eCheckAuthorizationRequest(), String.Empty)
    check.RoutingNumber = "021000021"
    check.AccountNumber = "123456789"
    check.CheckNumber = "1001"
    Assert.AreEqual("SUCCESS", Send(check).TransactionStatus)
    check.RoutingNumber = "021000022"
    StringAssert.Contains("Invalid routing number", Send(check).ResponseMessage)
  End Sub
End Class
