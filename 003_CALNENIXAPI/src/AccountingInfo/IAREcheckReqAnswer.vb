' Declares a record of an electronic check request and its answer, plus its typed collection,
' which Fill loads by EcheckReqAnswerId. The item keeps the request data: payer name and address,
' bank routing and account numbers, and identity fields. It also holds amounts in actual and base
' currency and answer data such as ResponseCode, AuthReference, RejectReason and SettlementNumber.
Namespace AccountingInfo
Public Interface IAREcheckReqAnswers
    Inherits Core.IBusinessObjectCollection


    Default ReadOnly Property Item(nIndex As Integer) As IAREcheckReqAnswer
    Function CreateNew() As IAREcheckReqAnswer
    Function AddNew() As IAREcheckReqAnswer
    Function Add(Item As IAREcheckReqAnswer) As Integer
    Sub Remove(Item As IAREcheckReqAnswer)
    Sub Fill(EcheckReqAnswerId As Long)

End Interface

Public Interface IAREcheckReqAnswer
    Inherits Core.IBusinessObject


    Property EcheckReqAnswerId As Long
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property MasterCustomerId As String
    Property SubCustomerId As Integer
    Property Batch As String
    Property Requester As String
    Property Application As String
    Property ApprovedFlag As Boolean
    Property ReceiptNumber As Long
    Property ActualAmount As Decimal
    Property BaseAmount As Decimal
    ''' <summary>
    ''' CurrencyCode, BankAccountTypeCode and CheckTypeCode are plain Strings here, with none of the
    ''' ICode counterparts used in the other interfaces.
    ''' </summary>
    Property CurrencyCode As String
    Property MerchantId As String
    Property BankRoutingNumber As String
    Property BankAccountNumber As String
    Property BankAccountTypeCode As String
    Property CheckNumber As String
    Property CheckTypeCode As String
    Property Name As String
    Property Address1 As String
    Property City As String
    Property State As String
    Property PostalCode As String
    Property CountryCode As String
    Property EmailAddress As String
    Property PhoneNumber As String
    ''' <summary>
    ''' DateTime is a non-nullable value type, so these fields cannot hold Nothing; assigning
    ''' Nothing in Visual Basic stores DateTime.MinValue.
    ''' </summary>
    Property BirthDate As DateTime
    Property DriversLicenseNumber As String
    Property DriversLicenseStateCode As String
    Property FederalTaxId As String
    Property RequesterIpAddress As String
    Property Comments As String
    Property ReqTimestamp As DateTime
    Property AnswerTimestamp As DateTime
    Property AuthReference As String
    Property ResponseCode As String
    Property ResponseMessage As String
    Property LogMessage As String
    Property ErrorCode As String
    Property RejectReason As String
    Property SettlementNumber As Long
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Long
    ''' <summary>
    ''' PaymentHandler is a String here, whereas IARBatchDetail exposes it as an ICode with a String
    ''' pair.
    ''' </summary>
    Property PaymentHandler As String
    Property ReqStatusCode As String
    Property ReqTypeCode As String

End Interface
End Namespace
