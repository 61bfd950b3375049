' Models one payment-processing handler as a single stateful object. Callers fill its customer,
' card, bank-account, PayPal, merchant and reference properties, then run one of the eleven
' transaction operations. Afterwards they read the outcome from the response properties. Every
' operation takes no arguments and returns nothing, so the properties are the only way data moves
' in either direction, and the inputs must be set before the call.
Imports System.Collections.Generic

Namespace Server.PaymentHandler.PaymentHandlerInterface
    Public Interface IUniversalPaymentHandler
        Sub AuthorizeTransaction()
        Sub SettleTransaction()
        Sub CreditTransaction()
        Sub ManualAuthorizeTransaction()
        Sub VoidAuthorizedTransaction()
        Sub RecurringBillingTransaction()
        Sub ReferenceTransaction()
        Sub CustomerProfileTransaction()
        Sub InquiryTransaction()
        Sub eCheckTransaction()
        Sub AccountVerificationTransaction()

        Property CustomerFirstName As String
        Property CustomerLastName As String
        Property CustomerStreetLine1 As String
        Property CustomerStreetLine2 As String
        Property CustomerCity As String
        Property CustomerState As String
        Property CustomerPostalCode As String
        Property CustomerCountry As String
        Property CustomerEMail As String
        Property CustomerPhone As String

        Property CustomerIPAddress As String
        Property ServerIPAddress As String

        ' Credit Card Related
        Property CreditCardNumber As String
        ''' <summary>
        ''' Expiry month and year are strings rather than numbers, so padding and digit count (for
        ''' example "07" versus "7") depend entirely on what callers supply.
        ''' </summary>
        Property CreditCardExpMonth As String
        Property CreditCardExpYear As String
        Property CreditCardCVV As String

        ' Transaction related
        Property TransactionCurrency As String
        ''' <summary>
        ''' Decimal holds the amount exactly in base 10, so 19.99 is stored without the rounding a
        ''' Double would add; the currency is a separate string.
        ''' </summary>
        Property TransactionAmount As Decimal

        ' Paypal Related
        Property IsPaypalSelected As Boolean
        Property PaypalToken As String
        Property PaypalPayorId As String
        Property PaypalTransactionId As String

        ' Merchant
        Property MerchantLogon As String

        ' Various References
        WriteOnly Property AuthReference As String
        WriteOnly Property VerbalAuthorizationCode As String
        WriteOnly Property CaptureReference As String
        Property CalnenixReferenceCode As String
        Property CalnenixCustomerIDReference As String
        Property CalnenixOrderNoReference As String
        Property CalnenixUser As String
        Property OriginalTransactionReference As String
        Property OriginalRequestToken As String
        Property Action As String

        ' Profile Related, used for customer profiles and recurring billing
        Property ProfileName As String
        Property ProfileID As String

        ' Recurring Billing to install
        Property InstallmentBeginDate As Date
        Property PayPeriod As String
        Property Term As Integer
        Property OptinalTransaction As String
        Property OptinalTransactionAmount As Decimal

        ' Reference Transaction Params
        Property ReferenceTransactionType As String
        Property CardType As String
        Property TokenizeSale As Boolean

        ' Response variables
        Property AuthorizationCode As String
        Property TransactionReference As String
        Property ResponseCode As String
        Property ResponseMessage As String
        Property AVSResponseCode As String
        Property CVVResponseCode As String
        Property AuthorizationTime As Date
        Property AuthorizationTimeTaken As String
        Property AuthorizationLog As String
        Property TransactionStatus As String
        Property ProcessorReconciliationID As String
        Property RequestToken As String
        Property ProcessorResponseCode As String
        Property ProcessorResponseMessage As String
        Property ZIPResponseCode As String

        ' eCheck related variables
        Property RoutingNumber As String
        Property AccountNumber As String
        Property AccountType As String
        Property CheckNumber As String
        Property CheckType As String
        Property DriverLicenseNumber As String
        Property DriverLicenseStateCode As String
        Property SSN As String
        Property BirthDate As Date

        ' Additional responses from a payment processor
        Function GetAdditionalResponses() As IDictionary(Of String, String)
        Property ExtendedData As IDictionary(Of String, String)

    End Interface

End Namespace
