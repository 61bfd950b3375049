' Holds extra order data for a card request: Decimal tax, freight, discount and duty amounts, an
' order number and date, a shipping postal code and a customer reference. ReceiptNumber and
' CreditCardReqAnswerId are the two values that ICreditCardLevel2InfoList.Fill takes.
Namespace CreditCardInfo
Public Interface ICreditCardLevel2Info
    Inherits CALNENIX.API.Core.IBusinessObject

    Property CustomerReferenceId() As String

    Property TaxAmount() As Decimal

    Property ReceiptNumber() As Int64

    Property FreightAmount() As Decimal

    Property DiscountAmount() As Decimal

    Property DutyAmount() As Decimal

    Property OrderNumber() As String

    Property OrderDate() As DateTime

    Property ShipPostalCode() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As DateTime

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As DateTime

    ReadOnly Property ConcurrencyId() As Int64

    ''' <summary>
    ''' Long is the same type in VB as the Int64 used for ReceiptNumber, so no conversion is needed
    ''' between them.
    ''' </summary>
    Property CreditCardReqAnswerId() As Long

    Property CardAcceptorTaxId() As String

End Interface
 
End Namespace
