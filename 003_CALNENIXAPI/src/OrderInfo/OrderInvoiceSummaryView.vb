' Declares a per-line invoice summary row, and a typed list of such rows that can be filled for
' one order line. Amounts come in Base and Actual pairs for net billed, posted paid and balance.
Option Strict On
Option Explicit On

Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderInvoiceSummaryView
        Inherits CALNENIX.API.Core.IBusinessObject

        ReadOnly Property OrderNumber() As String
        ReadOnly Property OrderLineNumber() As Decimal
        ReadOnly Property InvoiceNumber() As String
        ReadOnly Property Description() As String
        ReadOnly Property LineStatusCode() As CALNENIX.API.Core.ICode
        ReadOnly Property LineStatusCodeString() As String
        ReadOnly Property BaseNetBilledAmount() As Decimal
        ReadOnly Property BasePostedPaidAmount() As Decimal
        ReadOnly Property BaseBalanceAmount() As Decimal
        ReadOnly Property PayPriority() As Decimal
        ReadOnly Property ActualBalanceAmount() As Decimal
        ReadOnly Property ActualNetBilledAmount() As Decimal
        ReadOnly Property ActualPostedPaidAmount() As Decimal
        ReadOnly Property CurrencyCode() As CALNENIX.API.Core.ICode
        ReadOnly Property CurrencyCodeString() As String
        ''' <summary>
        ''' Unlike every other member of the row, InvoiceDate can be set as well as read.
        ''' </summary>
        Property InvoiceDate() As Date

    End Interface

    Public Interface IOrderInvoiceSummaryViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IOrderInvoiceSummaryView
        Function CreateNew() As IOrderInvoiceSummaryView
        Function AddNew() As IOrderInvoiceSummaryView
        Function Add(ByVal Item As IOrderInvoiceSummaryView) As Integer
        Sub Remove(ByVal Item As IOrderInvoiceSummaryView)
        ''' <summary>
        ''' Selects rows by order number and a Decimal line number, which match the types of the
        ''' row's own OrderNumber and OrderLineNumber.
        ''' </summary>
        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
    End Interface

End Namespace
