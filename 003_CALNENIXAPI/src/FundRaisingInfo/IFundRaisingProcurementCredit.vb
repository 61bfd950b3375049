' Declares a credit share of a procurement given to a customer, keyed by procurement id and a
' master/sub customer pair. It holds address, phone and email, a Decimal percent and amount, and
' an anonymous flag. The customer, address and display name are read-only, and
' IFundRaisingProcurement.ProcurementCredits returns a collection of these.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementCredit
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FundRaisingProcurementId() As Long
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property CustomerAddressId() As Long
    Property CustomerAddressTypeCode() As CALNENIX.API.Core.ICode
    Property CustomerAddressTypeCodeString() As String
    Property ContactPhone() As String
    Property ContactEmail() As String
    Property CreditPercent() As Decimal
    Property CreditAmount() As Decimal
    Property AnonymousFlag() As Boolean
    Property FundRaisingCreditId() As Long
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property CreditCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property CreditCustomerAddressInfo() As CALNENIX.API.CustomerInfo.ICustomerAddressDetail
    ReadOnly Property CreditCustomerName() As String

End Interface
End Namespace
