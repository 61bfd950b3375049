' Declares a view of one customer credit card profile for orders. It covers organization and
' customer keys, profile id and date, handler, merchant, reference, expiry, partial number,
' cardholder address, start date, issuer number, receipt type and card type. It also has
' used-in-order and valid flags.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOrderCreditCardView
        Inherits IBusinessObject


        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property CustomerCreditCardProfileId() As Long
        ReadOnly Property ProfileDate() As Date
        ReadOnly Property PaymentHandler() As ICode
        ReadOnly Property PaymentHandlerString() As String
        ReadOnly Property MerchantId() As String
        ReadOnly Property CCReference() As String
        ReadOnly Property CCExpirationDate() As Date
        ReadOnly Property PartialCCAccountNumber() As String
        ReadOnly Property CCName() As String
        ReadOnly Property CCAddress1() As String
        ''' <summary>
        ''' CCCity and CCState are the only writable members, and every other member here is
        ''' ReadOnly.
        ''' </summary>
        Property CCCity() As String
        Property CCState() As String
        ReadOnly Property CCPostalCode() As String
        ReadOnly Property CCCountryCode() As String
        ReadOnly Property CCStartDate() As Date
        ReadOnly Property CCIssuerNumber() As Integer
        ReadOnly Property ReceiptTypeCode() As ICode
        ReadOnly Property ReceiptTypeCodeString() As String
        ReadOnly Property CreditCardType() As String
        ReadOnly Property UsedInOrder() As Boolean
        ReadOnly Property ValidFlag() As Boolean
        ReadOnly Property AllowEditProperties() As String
        ReadOnly Property ReceiptTypeDescription() As String


    End Interface
End Namespace
