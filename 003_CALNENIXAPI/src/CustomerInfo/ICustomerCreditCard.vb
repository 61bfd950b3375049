' One stored credit card for a customer within an organization unit, keyed by a Long id. It is
' tied to a receipt type code pair and its IARReceiptType. Card and billing details are settable,
' while the stored reference, partial number and card type are read-only. A profile id links the
' card to its ICustomerCreditCardProfiles, and CreateCustomerProfile is the one action declared.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Cache
Imports CALNENIX.API.Validation
Imports CALNENIX.API.CommerceInfo
Imports CALNENIX.API.AccountingInfo
Namespace CustomerInfo

    Public Interface ICustomerCreditCard
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_cc table"

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property ReceiptTypeCode() As CALNENIX.API.Core.ICode
        Property ReceiptTypeCodeString() As String

#End Region

        ''' <summary>
        ''' CCReferenceDecrypted is the only writable card reference on this type; CCReference and
        ''' PartialCCAccountNumber can only be read.
        ''' </summary>
        Property CCReferenceDecrypted() As String
        Property CCExpirationDate() As Date
        Property CCName() As String
        Property CCAddress1() As String
        Property CCCity() As String
        Property CCState() As String
        Property CCPostalCode() As String
        Property CCCountryCode() As String
        Property Cvv2Number() As String
        Property CCStartDate() As Date
        ''' <summary>
        ''' CCIssuerNumber is Integer here but Decimal on ICustomerCreditCardProfile.
        ''' </summary>
        Property CCIssuerNumber() As Integer
        ReadOnly Property ReceiptTypeInfo() As IARReceiptType
        ReadOnly Property PartialCCAccountNumber() As String
        ReadOnly Property Customer() As ICustomer
        Property CustomerCreditCardId() As Long
        ReadOnly Property ReceiptTypeCodeList() As CALNENIX.API.Core.ICodeList
        Property CustomerCreditCardProfileId() As Long
        ReadOnly Property CustomerCreditCardProfiles() As ICustomerCreditCardProfiles
        ReadOnly Property CreditCardType As String
        ReadOnly Property CCReference As String
        Property PreventRecursion As Boolean
        Property CustomerOrderCreditCardDetailView As ICustomerOrderCreditCardDetailView

#End Region

        Sub CreateCustomerProfile()

    End Interface

End Namespace
