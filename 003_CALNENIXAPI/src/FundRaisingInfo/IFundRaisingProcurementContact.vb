' Declares a contact attached to a procurement by its Long id. It points at a customer by a
' master/sub id pair and at one of that customer's addresses by id and type code. Phone and email
' are held directly, the customer and address objects are read-only, and FundRaisingCreditId holds
' a credit record id.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementContact
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FundRaisingProcurementId() As Long
    Property FundRaisingProcurementContactId() As Long
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property ContactTypeCode() As CALNENIX.API.Core.ICode
    Property ContactTypeCodeString() As String
    Property CustomerAddressId() As Long
    Property CustomerAddressTypeCode() As CALNENIX.API.Core.ICode
    Property CustomerAddressTypeCodeString() As String
    Property PrimaryPhone() As String
    Property PrimaryEmailAddress() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property ContactConstituentInfo() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property ContactAddressDetail() As CALNENIX.API.CustomerInfo.ICustomerAddressDetail
    Property ListDonorAs() As String
    Property FundRaisingCreditId() As Long

End Interface
End Namespace
