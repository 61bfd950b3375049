' Declares a read-only view of one credit card profile in a batch. It has the same customer,
' batch, profile, handler, merchant, card and cardholder members as the batch view. It has no card
' type, used-in-order flag or currency. Every member is ReadOnly.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOrderBatchDetailCreditCardView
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
        ''' CCIssuerNumber is Integer here, while the batch view declares it as Decimal.
        ''' </summary>
        ReadOnly Property CCIssuerNumber() As Integer
        ReadOnly Property ReceiptTypeCode() As ICode
        ReadOnly Property ReceiptTypeCodeString() As String
        ''' <summary>
        ''' ExpDateString is a String that is separate from the Date CCExpirationDate.
        ''' </summary>
        ReadOnly Property ExpDateString() As String        ' added date 2/26/2018 
        ReadOnly Property AllowEditProperties() As String
        ReadOnly Property ReceiptTypeDescription() As String

    End Interface
End Namespace
