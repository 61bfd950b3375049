' Declares a read-only summary of order lines linked to a receipt, covering bill and ship
' customers, amounts and dates, and its typed collection, which Fill loads by ReceiptNumber. Each
' summary exposes two IARTransactions lists, Transactions and ReceiptAnalysisTransactions.
Namespace AccountingInfo
Public Interface IAROrderlineSummaryView
    Inherits Core.IBusinessObject

    ReadOnly Property ReceiptNumber As Long
    ReadOnly Property OrderNumber As String
    ReadOnly Property OrderLineNumber As Decimal
    ReadOnly Property InvoiceNumber As String
    ReadOnly Property BaseAmount As Decimal
    ReadOnly Property OrderDate As Date
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property ShortName As String
    ReadOnly Property InvoiceDate As Date
    ReadOnly Property BaseTotalAmount As Decimal
    ReadOnly Property AddedOn As Date
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property TransactionDate As Date

    ''' <summary>
    ''' These are two distinct read-only members of the same IARTransactions type, so a caller must
    ''' pick the list it needs.
    ''' </summary>
    ReadOnly Property Transactions As IARTransactions
    ReadOnly Property ReceiptAnalysisTransactions As IARTransactions
    ReadOnly Property ActualAmount As Decimal
    ReadOnly Property ActualCurrencyCode As Core.ICode
    ReadOnly Property ActualCurrencyCodeString As String

End Interface

Public Interface IAROrderlineSummaryViewList
    Inherits Core.IBusinessObjectCollection

    ''' <summary>
    ''' Every item property is read-only, yet the collection declares CreateNew, AddNew, Add and
    ''' Remove like the writable lists do.
    ''' </summary>
    Default ReadOnly Property Item(nIndex As Integer) As IAROrderlineSummaryView
    Function CreateNew() As IAROrderlineSummaryView
    Function AddNew() As IAROrderlineSummaryView
    Function Add(Item As IAROrderlineSummaryView) As Integer
    Sub Remove(Item As IAROrderlineSummaryView)

    Sub Fill(ReceiptNumber As Long)

End Interface

End Namespace
