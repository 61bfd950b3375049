' Declares the transaction contracts that receipts point to. IARTransaction is one editable row
' keyed by ARTransactionNumber, carrying order line, invoice, receipt, voucher, amount and rate
' fields plus linked detail, tax, receipt, customer, product and order-line objects.
' IARTransactionBillShipInfoView is a read-only projection that adds bill and ship label names,
' and its list is filled by organization, unit and transaction number.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo

Namespace AccountingInfo
''' <summary>
''' Id fields sit beside read-only objects for the same link: ReceiptNumber with ReceiptInfo, the
''' bill and ship ids with BillCustomerInfo and ShipCustomerInfo, ProductId with ProductInfo, and
''' the order line with OrderLineInfo.
''' </summary>
Public Interface IARTransaction
    Inherits IBusinessObject

    ' Properties Setters/Getters
    Property ARTransactionNumber As Long
    Property OrderNumber As String
    Property OrderLineNumber As Integer
    Property ProductId As Long
    Property Subsystem As String
    Property Batch As String
    Property Application As String
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property InvoiceNumber As String
    Property InvoiceDate As Date
    Property BillMasterCustomerId As String
    Property BillSubCustomerId As Integer
    Property ShipMasterCustomerId As String
    Property ShipSubCustomerId As Integer
    Property ReceiptNumber As Long
    Property VoucherNumber As Long
    Property TransactionDate As Date
    Property TransactionTypeCode() As ICode
    Property TransactionTypeCodeString As String
    ''' <summary>
    ''' The row keeps two currency views. One is ActualCurrencyCode with ActualAmount, BaseAmount
    ''' and Xrate, and the other is PaymentCurrencyCode with PaymentAmount and PaymentXrate. Each
    ''' value is separately writable.
    ''' </summary>
    Property ActualCurrencyCode As String
    Property ActualAmount As Decimal
    Property BaseAmount As Decimal
    Property Xrate As Decimal
    Property XrateDate As Date
    Property Comments As String
    Property PostedFlag As Boolean
    Property GLTransactionNumber As Long
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property Details As IARTransactionDetails
    ReadOnly Property Taxes As IARTransactionTaxes
    ReadOnly Property ReceiptInfo As IARReceipt
    ReadOnly Property BillCustomerInfo As ICustomer
    ReadOnly Property ProductInfo As IProduct
    ReadOnly Property OrderLineInfo As IOrderDetail
    Property PaymentCurrencyCode As String
    Property PaymentAmount As Decimal
    Property PaymentXrate As Decimal
    Property OrderLineFulfillStatusCode As String
    ReadOnly Property ShipCustomerInfo As ICustomer
    Property DoNotSetInvoiceNumber As Boolean
    ReadOnly Property ReceiptTypeCodeDescription As String
    Property ProductReturnAdjustmentFlag As Boolean
    Property TaxRatio As Decimal
    Property DueAmount As Decimal

    ''' <summary>
    ''' The result is an IARTransactions collection rather than a single row.
    ''' </summary>
    Function WriteOffUnappliedReceipt(ByVal Amount As Decimal, ByVal TransactionDate As Date, ByVal WriteOffAccount As String, ByVal Comments As String) As IARTransactions

End Interface

Public Interface IARTransactionBillShipInfoView
    Inherits IBusinessObject

    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property Batch As String
    ReadOnly Property ARTransactionNumber As Long
    ReadOnly Property OrderNumber As String
    ''' <summary>
    ''' OrderLineNumber is a Decimal in this view, but an Integer on IARTransaction.
    ''' </summary>
    ReadOnly Property OrderLineNumber As Decimal
    ReadOnly Property TransactionTypeCode As ICode
    ReadOnly Property TransactionTypeCodeString As String
    ReadOnly Property InvoiceNumber As String
    ReadOnly Property InvoiceDate As Date
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property BillLabelName As String
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property ShipLabelName As String
    ReadOnly Property BaseAmount As Decimal
    ReadOnly Property ReceiptNumber As Long
    ReadOnly Property TransactionDate As Date
    ReadOnly Property PostedFlag As Boolean
    ReadOnly Property Details As IARTransactionDetails

End Interface

Public Interface IARTransactionBillShipInfoViewList
    Inherits IBusinessObjectCollection

    Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IARTransactionBillShipInfoView

    Overloads Function CreateNew() As IARTransactionBillShipInfoView
    Overloads Function AddNew() As IARTransactionBillShipInfoView
    Overloads Function Add(ByVal Item As IARTransactionBillShipInfoView) As Integer
    Overloads Sub Remove(ByVal Item As IARTransactionBillShipInfoView)
    ''' <summary>
    ''' The first two arguments are the same organization and unit pair used by
    ''' IARReceiptTypes.Fill.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ARTransactionNumber As Long)

End Interface

End Namespace
