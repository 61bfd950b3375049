' Records one card request and its answer, and most of its fields are settable. The settable
' fields cover requester and customer ids, billing address and contact fields, card number, dates
' and type, amounts, request and status codes with timestamps, processor and response codes,
' tokens, and a set of New-prefixed card number, expiry, token and type fields. The read-only
' members cover audit and concurrency data, the receipts, the customer, a view list and a combined
' CityStateZip string. CreditCardReqAnswerId matches the Long id that ICreditCardReqAnswers.Fill
' and ICreditCardReqAnswerViewList.Fill take, and ICreditCardLevel2Info carries the same id.
Namespace CreditCardInfo
Public Interface ICreditCardReqAnswer
    Inherits CALNENIX.API.Core.IBusinessObject

    Property CreditCardReqAnswerId() As Int64

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    Property Requester() As String

    Property MasterCustomerId() As String

    Property SubCustomerId() As Int32

    Property Address1() As String

    Property PostalCode() As String

    Property Batch() As String

    ''' <summary>
    ''' ReceiptNumber is Int64 here and in ICreditCardLevel2Info, so the two can be matched without
    ''' conversion.
    ''' </summary>
    Property ReceiptNumber() As Int64

    Property VoucherNumber() As Int64

    Property CCAcctNumber() As String

    ''' <summary>
    ''' DateTime is a value type, so an unset expiry cannot be Nothing, and the contract offers no
    ''' separate not-set marker.
    ''' </summary>
    Property CCExpirationDate() As DateTime

    Property CurrencyCode() As String

    ''' <summary>
    ''' ActualAmount and BaseAmount are both Decimal and sit beside a CurrencyCode string. The
    ''' contract does not state how the two amounts relate.
    ''' </summary>
    Property ActualAmount() As Decimal

    Property BaseAmount() As Decimal

    Property MerchantId() As String

    Property Application() As String

    Property Comments() As String

    Property ReqTimestamp() As DateTime

    Property AnswerTimestamp() As DateTime

    Property ReqStatusDate() As DateTime

    Property LogMessage() As String

    Property RejectReason() As String

    Property CCAuthorization() As String

    Property AuthReference() As String

    Property SettlementNumber() As Int64

    Property IcvFileMovedFlag() As Boolean

    ''' <summary>
    ''' This String id has the same type as ICreditCardPCChargeTransaction.PccTransactionId, which
    ''' ICreditCardPCChargeTransactions.Fill accepts.
    ''' </summary>
    Property PccTransactionId() As String

    Property ItemNumber() As Int64

    Property ConfirmationNumber() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As DateTime

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As DateTime

    ReadOnly Property ConcurrencyId() As Int64

    Property DeferredCCAuthExpDate() As DateTime

    Property ApprovedFlag() As Boolean

    Property OriginalAuthReference() As String

    Property ReqTypeCode() As String

    Property ReqStatusCode() As String

    Property CCName() As String

    Property City() As String

    Property State() As String

    Property CountryCode() As String

    Property CountryDescription() As String

    Property FirstName() As String

    Property LastName() As String

    Property HomePhone() As String

    Property EmailAddress() As String

    Property CustomerIpAddress() As String

    Property PartialCCAccountNumber() As String

    Property PaymentHandler() As String

    ''' <summary>
    ''' Date is the VB alias of DateTime, so this member has the same type as the other date members
    ''' despite the different keyword.
    ''' </summary>
    Property CCStartDate() As Date

    Property CCIssuerNumber() As Int32

    Property AVSResult() As String

    Property CvvResult() As String

    Property ErrorCode() As String

    Property RequestToken() As String

    Property OriginalRequestToken() As String

    Property OriginalReqType() As String

    Property ProcessorResponseCode() As String

    Property ProcessorResponseMessage() As String

    Property ResponseCode() As String

    Property ResponseMessage() As String

    Property ZipResult() As String

    ReadOnly Property ARReceipts() As AccountingInfo.IARReceipts

    ReadOnly Property Customer() As CALNENIX.API.CustomerInfo.ICustomer

    ''' <summary>
    ''' The list's Fill takes a Long request-answer id, the same type as this record's
    ''' CreditCardReqAnswerId.
    ''' </summary>
    ReadOnly Property CcpReqAnsViewList() As ICreditCardReqAnswerViewList

    ''' <summary>
    ''' CityStateZip is read-only, while City, State and PostalCode are settable. The interface does
    ''' not fix its format.
    ''' </summary>
    ReadOnly Property CityStateZip() As String

    ''' <summary>
    ''' Long here is the same type as the Int64 ReceiptNumber.
    ''' </summary>
    Property OriginalReceiptNumber() As Long

    Property SessionID() As String

    Property CustomerCreditCardProfileId() As Long

    Property CCBillingDescription() As String

    Property CCPhoneBillingDescription() As String

    Property CCURLBillingDescription() As String

    Property CCCityBillingDescription() As String

    Property OriginalAcutalAmount() As Decimal

    Property CardType() As String

    Property NewCCAcctNumber() As String

    Property NewCCExpirationDate() As DateTime

    Property NewRequestToken() As String

    Property NewCardType() As String

    Property PrepaidCardFlag() As Boolean

    Property AffluenceIndicator() As String

    Property CardholderType() As String

    Property SourceCountry() As String

    Property PaypalToken() As String

    Property PaypalPayorId() As String

    Property PaypalTransactionId() As String

    Property POSFlag() As Boolean

    Property POSTerminalID() As String
End Interface
 
End Namespace
