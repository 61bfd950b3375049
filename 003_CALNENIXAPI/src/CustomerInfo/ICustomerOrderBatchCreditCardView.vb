' Declares a read-only view of one stored credit card profile for a customer within a batch. It
' covers the keys, batch and profile, payment handler and merchant, card reference and partial
' number, and the cardholder name and address. It also covers start date, issuer number, receipt
' type, card type, currency and a used-in-order flag. Every member is ReadOnly.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOrderBatchCreditCardView
        Inherits IBusinessObject

        ' Properties
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property Batch() As String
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
        ReadOnly Property CCCity() As String
        ReadOnly Property CCState() As String
        ReadOnly Property CCPostalCode() As String
        ReadOnly Property CCCountryCode() As String
        ReadOnly Property CCStartDate() As Date
        ''' <summary>
        ''' CCIssuerNumber is Decimal here but Integer in the detail and order card views, so
        ''' copying a value into those views narrows it.
        ''' </summary>
        ReadOnly Property CCIssuerNumber() As Decimal
        ReadOnly Property ReceiptTypeCode() As ICode
        ReadOnly Property ReceiptTypeCodeString() As String
        ReadOnly Property CreditCardType() As String
        ReadOnly Property UsedInOrder() As Boolean
        ReadOnly Property CurrencyCode() As String
        ''' <summary>
        ''' ExpDate is a String that is a separate member from the Date CCExpirationDate.
        ''' </summary>
        ReadOnly Property ExpDate() As String

        ReadOnly Property AllowEditProperties() As String
        ReadOnly Property ReceiptTypeDescription() As String

    End Interface
End Namespace
