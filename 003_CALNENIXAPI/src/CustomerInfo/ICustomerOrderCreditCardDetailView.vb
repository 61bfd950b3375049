' Declares an editable view of one customer credit card profile used on orders. It covers customer
' keys, card reference and expiry, cardholder address, start date, issuer number, prepaid flag,
' affluence, cardholder type, source country, receipt type and CVV2. It also links to the
' customer, the stored card and the order's card info. Organization, profile date, handler,
' merchant, partial number, descriptions, flags and links are read-only, and the rest are
' writable.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerOrderCreditCardDetailView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property CustomerCreditCardProfileId() As Long
        ReadOnly Property ProfileDate() As Date
        ReadOnly Property PaymentHandler() As ICode
        ReadOnly Property PaymentHandlerString() As String
        ReadOnly Property MerchantId() As String
        Property CCReference() As String
        Property CCExpirationDate() As Date
        ReadOnly Property PartialCCAccountNumber() As String
        Property CCName() As String
        Property CCAddress1() As String
        Property CCCity() As String
        Property CCState() As String
        Property CCPostalCode() As String
        Property CCCountryCode() As String
        Property CCStartDate() As Date
        Property CCIssuerNumber() As Integer
        Property PrepaidCardFlag() As Boolean
        Property AffluenceIndicator() As String
        Property CardHolderType() As String
        Property SourceCountry() As String
        ''' <summary>
        ''' These three descriptions are read-only, while SourceCountry, AffluenceIndicator and
        ''' CardHolderType above are writable.
        ''' </summary>
        ReadOnly Property SourceCountryDescription() As String
        ReadOnly Property AffluenceDescription() As String
        ReadOnly Property CardholderTypeDescription() As String

        Property ReceiptTypeCode() As ICode
        Property ReceiptTypeCodeString() As String
        ReadOnly Property UsedInOrder() As Boolean
        ReadOnly Property ValidFlag() As Boolean
        ReadOnly Property Customer() As ICustomer
        ReadOnly Property CustomerCreditCard() As ICustomerCreditCard
        ReadOnly Property OrderDetailCCInfo() As CALNENIX.API.OrderInfo.IOrderDetailCCInfo
        ''' <summary>
        ''' Cvv2Number and AllowEditProperties are writable Strings here, whereas
        ''' AllowEditProperties is read-only in the other card views.
        ''' </summary>
        Property Cvv2Number() As String
        Property AllowEditProperties() As String
        ReadOnly Property ReceiptTypeDescription() As String

        ' Added date 2/26/2018
        ReadOnly Property ExpDateString() As String

        ''' <summary>
        ''' SetReadOnlyAndRequired takes no arguments and returns nothing.
        ''' </summary>
        Sub SetReadOnlyAndRequired()


    End Interface
End Namespace
