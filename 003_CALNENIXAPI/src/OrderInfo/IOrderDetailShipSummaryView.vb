' Describes a summary of one order line's shipping and billing state. It covers the product,
' quantity, due date, line and fulfillment status, invoice, batch, ship-to customer and amounts.
' OrganizationId and OrganizationUnitId are read/write, and every other member is ReadOnly.
Imports CALNENIX.API.Core
Namespace OrderInfo

Public Interface IOrderDetailShipSummaryView
    Inherits IBusinessObject

    ReadOnly Property OrderNumber As String
    ReadOnly Property OrderLineNumber As Decimal
    ReadOnly Property ProductDescription As String
    ReadOnly Property OrderQuantity As Long
    ReadOnly Property DueDate As DateTime
    ReadOnly Property LineStatusCode As ICode
    ReadOnly Property LineStatusCodeString As String
    ReadOnly Property InvoiceNumber As String
    ReadOnly Property InvoiceDate As DateTime
    ReadOnly Property FulfillStatusCode As ICode
    ReadOnly Property FulfillStatusCodeString As String
    ReadOnly Property FulfillDate As DateTime
    ReadOnly Property Batch As String
    ReadOnly Property PackageProductId As long
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property ShipLabelName As String
    ''' <summary>
    ''' There are two sets of amounts, the base billed and balance amounts and the actual ones
    ''' further down, with the currency given both as an ICode and as a string.
    ''' </summary>
    ReadOnly Property BaseBalanceAmount As decimal
    ReadOnly Property BaseBilledAmount As decimal
    ReadOnly Property AddedOn As Date
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ChangedBy As String
    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' OrderTransactions links the row to an AccountingInfo.IARTransactions collection.
    ''' </summary>
    ReadOnly Property OrderTransactions As AccountingInfo.IARTransactions
    ReadOnly Property ActualBilledAmount As Decimal
    ReadOnly Property ActualBalanceAmount As Decimal
    ReadOnly Property CurrencyCode As ICode
    ReadOnly Property CurrencyCodeString As String

End Interface
End Namespace
