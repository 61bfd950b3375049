' Declares read-only views of receipts in an accounts-receivable batch and of the order lines tied
' to each receipt, each with a typed collection. A receipt view returns the order-line view list
' through Orders, so navigation runs from batch to receipt to order line. No item property has a
' setter, yet both collections still declare CreateNew, AddNew, Add and Remove.
Namespace AccountingInfo
Public Interface IARBatchReceiptOrderView
    Inherits Core.IBusinessObject


    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property ReceiptNumber As Long
    ReadOnly Property Batch As String
    ReadOnly Property OrderNumber As String
    ''' <summary>
    ''' OrderLineNumber is Decimal, not an integer, and Fill below also takes it as Decimal, so
    ''' callers keep that type when passing it on.
    ''' </summary>
    ReadOnly Property OrderLineNumber As Decimal
    ReadOnly Property BaseAmount As Decimal
    ReadOnly Property InvoiceNumber As String
    ReadOnly Property InvoiceDate As Date
    ReadOnly Property ProductCode As String
    ReadOnly Property ShortName As String
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property BillLabelName As String
    ReadOnly Property ShipLabelName As String
    ReadOnly Property ActualAmount As Decimal

End Interface

Public Interface IARBatchReceiptOrderViewList
    Inherits Core.IBusinessObjectCollection


    Default ReadOnly Property Item(nIndex As Integer) As IARBatchReceiptOrderView
    Function CreateNew() As IARBatchReceiptOrderView
    Function AddNew() As IARBatchReceiptOrderView
    Function Add(Item As IARBatchReceiptOrderView) As Integer
    Sub Remove(Item As IARBatchReceiptOrderView)

    ''' <summary>
    ''' Fill's five parameters match the item's identifying properties by name and type:
    ''' organization, unit, receipt number, order number and order line number.
    ''' </summary>
    Sub Fill(OrganizationId As String,
             OrganizationUnitId As String,
             ReceiptNumber As Long,
             OrderNumber As String,
             OrderLineNumber As Decimal)

End Interface

Public Interface IARBatchReceiptView
    Inherits Core.IBusinessObject


    ReadOnly Property Batch As String
    ReadOnly Property ReceiptNumber As Long
    ReadOnly Property ReceiptTypeCode As Core.ICode
    ReadOnly Property ReceiptTypeCodeString As String
    ReadOnly Property BaseAmount As Decimal
    ReadOnly Property ReceiptStatusCode As Core.ICode
    ReadOnly Property ReceiptStatusCodeString As String
    ReadOnly Property MasterCustomerId As String
    ReadOnly Property SubCustomerId As Integer
    ReadOnly Property LabelName As String
    ReadOnly Property CurrencyCode As String
    ReadOnly Property ExchangeRate As Decimal
    ReadOnly Property ActualAmount As Decimal
    ReadOnly Property CheckReference As String
    ReadOnly Property CCReference As String
    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String

    ''' <summary>
    ''' This is the navigation from a receipt to its order-line views; because it is read-only, the
    ''' list is supplied by the implementing class.
    ''' </summary>
    ReadOnly Property Orders As IARBatchReceiptOrderViewList

End Interface

Public Interface IARBatchReceiptViewList
    Inherits Core.IBusinessObjectCollection


    Default ReadOnly Property Item(nIndex As Integer) As IARBatchReceiptView
    Function CreateNew() As IARBatchReceiptView
    Function AddNew() As IARBatchReceiptView
    Function Add(Item As IARBatchReceiptView) As Integer
    Sub Remove(Item As IARBatchReceiptView)

    ''' <summary>
    ''' Here ReceiptNumber comes first and Batch comes last, an order that differs from
    ''' IARBatches.Fill, so positional calls must follow this signature.
    ''' </summary>
    Sub Fill(ReceiptNumber As Long,
             OrganizationId As String,
             OrganizationUnitId As String,
             Batch As String)

End Interface

End Namespace
