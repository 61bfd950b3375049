' Presents a read-only projection of a card request-answer record. It repeats most
' ICreditCardReqAnswer fields without setters and adds string forms of numbers, a receipt type
' code with its string form, descriptions for source country, affluence and cardholder type, a
' matching-receipt flag, reference start and end digits, and an Approved string beside
' ApprovedFlag. Unlike ICreditCardReqAnswer, it has no SessionID, CustomerCreditCardProfileId, POS
' members, receipts or view list. Only the four members at its end can be set.
Namespace CreditCardInfo
Public Interface ICreditCardReqAnswerView
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' ICreditCardReqAnswerViewList.Fill takes a Long, which is the same type as this Int64.
    ''' </summary>
    ReadOnly Property CreditCardReqAnswerId() As Int64

    ReadOnly Property OrganizationId() As String

    ReadOnly Property OrganizationUnitId() As String

    ReadOnly Property Requester() As String

    ReadOnly Property MasterCustomerId() As String

    ReadOnly Property SubCustomerId() As Int32

    ReadOnly Property Address1() As String

    ReadOnly Property PostalCode() As String

    ReadOnly Property Batch() As String

    ReadOnly Property ReceiptNumber() As Int64

    ReadOnly Property VoucherNumber() As Int64

    ReadOnly Property CCAcctNumber() As String

    ''' <summary>
    ''' This member is declared as Date, while ICreditCardReqAnswer uses DateTime. In VB these are
    ''' one type, so values pass between the two without conversion.
    ''' </summary>
    ReadOnly Property CCExpirationDate() As Date

    ReadOnly Property CurrencyCode() As String

    ReadOnly Property ActualAmount() As Decimal

    ReadOnly Property BaseAmount() As Decimal

    ReadOnly Property MerchantId() As String

    ReadOnly Property Application() As String

    ReadOnly Property Comments() As String

    ReadOnly Property ReqTimestamp() As DateTime

    ReadOnly Property AnswerTimestamp() As DateTime

    ReadOnly Property ReqStatusDate() As DateTime

    ReadOnly Property LogMessage() As String

    ReadOnly Property RejectReason() As String

    ReadOnly Property CCAuthorization() As String

    ReadOnly Property AuthReference() As String

    ReadOnly Property SettlementNumber() As Int64

    ReadOnly Property IcvFileMovedFlag() As Boolean

    ReadOnly Property PccTransactionId() As String

    ReadOnly Property ItemNumber() As Int64

    ReadOnly Property OriginalReceiptNumber() As Int64

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As DateTime

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As DateTime

    ReadOnly Property ConcurrencyId() As Int64

    ReadOnly Property DeferredCCAuthExpDate() As Date

    ReadOnly Property ApprovedFlag() As Boolean

    ReadOnly Property OriginalAuthReference() As String

    ReadOnly Property ReqTypeCode() As String

    ReadOnly Property ReqStatusCode() As String

    ReadOnly Property CCName() As String

    ReadOnly Property City() As String

    ReadOnly Property State() As String

    ReadOnly Property CountryCode() As String

    ReadOnly Property CountryDescription() As String

    ReadOnly Property FirstName() As String

    ReadOnly Property LastName() As String

    ReadOnly Property HomePhone() As String

    ReadOnly Property EmailAddress() As String

    ReadOnly Property CustomerIpAddress() As String

    ReadOnly Property PartialCCAccountNumber() As String

    ''' <summary>
    ''' Integer here and Int32 on ICreditCardReqAnswer are one type. CCIssuerNumberString is exposed
    ''' separately as text.
    ''' </summary>
    ReadOnly Property CCIssuerNumber() As Integer

    ReadOnly Property PaymentHandler() As String

    ReadOnly Property CCStartDate() As Date


    ReadOnly Property AVSResult() As String

    ReadOnly Property CvvResult() As String

    ReadOnly Property ErrorCode() As String

    ReadOnly Property RequestToken() As String

    ReadOnly Property OriginalRequestToken() As String

    ''' <summary>
    ''' This member is named OriginalReqTypeCode, while ICreditCardReqAnswer names the matching
    ''' String OriginalReqType, so code that maps one to the other must pair them by hand.
    ''' </summary>
    ReadOnly Property OriginalReqTypeCode() As String

    ReadOnly Property ProcessorResponseCode() As String

    ReadOnly Property ProcessorResponseMessage() As String

    ReadOnly Property ResponseCode() As String

    ReadOnly Property ResponseMessage() As String

    ReadOnly Property ZipResult() As String

    ReadOnly Property CCBillingDescription() As String

    ReadOnly Property CCPhoneBillingDescription() As String

    ReadOnly Property CCURLBillingDescription() As String

    ReadOnly Property CCCityBillingDescription() As String

    ReadOnly Property OriginalAcutalAmount() As Decimal

    ReadOnly Property CardType() As String

    ReadOnly Property NewCCAcctNumber() As String

    ReadOnly Property NewCCExpirationDate() As DateTime

    ReadOnly Property NewRequestToken() As String

    ReadOnly Property NewCardType() As String

    ReadOnly Property PrepaidCardFlag() As Boolean

    ReadOnly Property AffluenceIndicator() As String

    ReadOnly Property CardHolderType() As String

    ReadOnly Property SourceCountry() As String

    ReadOnly Property SourceCountryDescription() As String

    ''' <summary>
    ''' This Boolean has no counterpart on ICreditCardReqAnswer.
    ''' </summary>
    ReadOnly Property HasMatchingReceiptFlag() As Boolean

    ReadOnly Property CityStateZip() As String

    ''' <summary>
    ''' The receipt type appears both as an ICode and as a String, the same pairing that
    ''' ICreditCardBinRange uses for its code.
    ''' </summary>
    ReadOnly Property ReceiptTypeCode() As CALNENIX.API.Core.ICode

    ReadOnly Property ReceiptTypeCodeString() As String

    ReadOnly Property Customer() As CALNENIX.API.CustomerInfo.ICustomer

    ''' <summary>
    ''' This String sits beside the Boolean ApprovedFlag, and the contract does not tie their values
    ''' together.
    ''' </summary>
    ReadOnly Property Approved() As String

    ReadOnly Property CCIssuerNumberString() As String

    ReadOnly Property VoucherNumberString() As String

    ''' <summary>
    ''' The start and end digit strings sit beside CCAcctNumber and PartialCCAccountNumber. How they
    ''' are cut is left to the implementation.
    ''' </summary>
    ReadOnly Property CCReferenceStartDigits() As String

    ReadOnly Property CCReferenceEndDigits() As String

    ReadOnly Property AffluenceDescription() As String

    ReadOnly Property CardholderTypeDescription() As String

    ''' <summary>
    ''' From here on the members have setters, unlike the rest of this interface. Among its own
    ''' members, only these four let a view be changed.
    ''' </summary>
    Property PaypalPayorId() As String

    Property PaypalToken() As String

    Property PaypalTransactionId() As String

    ''' <summary>
    ''' This member has no counterpart on ICreditCardReqAnswer.
    ''' </summary>
    Property OriginalCCAcctNumber() As String
End Interface
 
End Namespace
