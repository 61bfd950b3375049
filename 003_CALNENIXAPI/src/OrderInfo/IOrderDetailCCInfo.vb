' Contract for the credit card payment data attached to one order line, keyed by OrderNumber and
' an Integer OrderLineNumber. It holds the card reference alongside a decrypted form, billing
' address fields, dates and the receipt type. It exposes the order detail, receipt type info and
' customer card profile read-only. Two methods work with a card of record keyed by a customer card
' profile id and receipt type, and both return a String.
Imports CALNENIX.API.Core
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.CustomerInfo

Namespace OrderInfo
    Public Interface IOrderDetailCCInfo
        Inherits IBusinessObject

#Region "Properties"
        Property OrderNumber As String
        Property OrderLineNumber As Integer
        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As Long
        ReadOnly Property OrderDetail As IOrderDetail
        Property CustomerCreditCardProfileId As Long
        Property CCReference As String
        Property CCExpirationDate As Date
        Property ReceiptTypeCode As CALNENIX.API.Core.ICode
        Property ReceiptTypeCodeString As String 'Needed for Trans screen
        Property CCName As String
        Property CCPostalCode As String
        Property CCAddress1 As String
        Property CCCity As String
        Property CCState As String
        Property CCCountryCode As String
        Property Cvv2Number As String
        Property CCReferenceDecrypted As String
        Property PartialCCAccountNumber As String
        Property CCStartDate As Date
        Property CCIssuerNumber As Integer
        ReadOnly Property ReceiptTypeInfo As IARReceiptType
        ReadOnly Property CustomerCreditCardProfile As ICustomerCreditCardProfile
        ReadOnly Property ReceiptTypeCodeList As ICodeList
        ''' <summary>
        ''' SkipValidation and PreventRecursion are settable Boolean switches on the object itself
        ''' rather than arguments to any method.
        ''' </summary>
        Property SkipValidation As Boolean
        Property PreventRecursion As Boolean

#End Region

#Region "Methods"
        Function SaveCreditCardOfRecord() As String
        ''' <summary>
        ''' BatchId is Optional with a default of Nothing, so callers may pass only the profile id
        ''' and receipt type code.
        ''' </summary>
        Function RetrieveCreditCardOfRecord(ByVal CustomerCreditCardProfileId As Long, ByVal ReceiptTypeCode As String, Optional ByVal BatchId As String = Nothing) As String

#End Region

    End Interface

End Namespace
