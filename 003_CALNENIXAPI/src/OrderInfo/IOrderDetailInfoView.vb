' Read-only view summarising one order line for display. It covers batch, totals, bill-to and
' ship-to labels and customer ids, status, pay priority, quantity, invoice, product and currency,
' plus the line's AR transactions. Every member is read-only, and no collection or Fill is
' declared alongside it.
Imports CALNENIX.API.Core
Imports CALNENIX.API.AccountingInfo

Namespace OrderInfo
    Public Interface IOrderDetailInfoView
        Inherits IBusinessObject


#Region "Properties"

        ReadOnly Property OrganizationId As String
        ReadOnly Property OrganizationUnitId As String
        ReadOnly Property OrderNumber As String
        ReadOnly Property OrderLineNumber As Decimal
        ReadOnly Property Batch As String
        ReadOnly Property BaseTotalAmount As Decimal
        ReadOnly Property BillToLabelName As String
        ReadOnly Property ShipToLabelName As String
        ReadOnly Property Description As String
        ReadOnly Property OrderDate As DateTime
        ReadOnly Property LineStatusCode As ICode
        ReadOnly Property LineStatusCodeString As String
        ReadOnly Property PayPriority As Decimal
        ''' <summary>
        ''' A Long count, while OrderLineNumber and PayPriority in this view are Decimal.
        ''' </summary>
        ReadOnly Property OrderQuantity As Long
        ReadOnly Property InvoiceNumber As String
        ReadOnly Property InvoiceDate As DateTime
        ReadOnly Property ProductId As Long
        ReadOnly Property ParentProduct As String
        ReadOnly Property ProductCode As String
        ReadOnly Property CurrencyCode As ICode
        ReadOnly Property CurrencyCodeString As String 
        ''' <summary>
        ''' Both ActualTotalAmount and BaseTotalAmount are Decimal totals, with CurrencyCode exposed
        ''' beside them.
        ''' </summary>
        ReadOnly Property ActualTotalAmount As Decimal
        ReadOnly Property OrderARTransactions As IARTransactions
        ReadOnly Property Subsystem As String 
        ReadOnly Property BillMasterCustomerId As String 
        ReadOnly Property BillSubCustomerId As Integer 
        ReadOnly Property ShipMasterCustomerId As String 
        ReadOnly Property ShipSubCustomerId As Integer 
        ReadOnly Property ShortName As String
#End Region

    End Interface

End Namespace
