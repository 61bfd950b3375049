' Read-only projection of unapplied AR amounts for an order. Each row carries a date, a receipt
' number, and base and actual amounts with currency and exchange rate, plus its own
' IARTransactionDetails. The list interface below declares a Fill that takes only an order number.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IARUnappliedDetailView
        Inherits IBusinessObject
#Region "Properties"
        ReadOnly Property ARTransactionNumber As Long
        ReadOnly Property OrderNumber() As String
        ReadOnly Property TransactionDate As Date
        ReadOnly Property ReceiptNumber As Long
        ReadOnly Property BaseAmount As Decimal
        ReadOnly Property ActualAmount As Decimal
        ReadOnly Property TransferOrder As String
        ReadOnly Property ActualCurrencyCode As String
        ReadOnly Property ExchangeRate As Decimal
        ''' <summary>
        ''' Comments is the one settable member of the view.
        ''' </summary>
        Property Comments As String
        ReadOnly Property TransactionTypeCode As String
        ''' <summary>
        ''' Each view row holds a nested detail collection, so one row can carry several detail
        ''' lines.
        ''' </summary>
        ReadOnly Property Details As IARTransactionDetails
#End Region
    End Interface

    Public Interface IARUnappliedDetailViewList
        Inherits IBusinessObjectCollection
#Region "Indexers"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IARUnappliedDetailView
#End Region

#Region "Methods"
        Function CreateNew() As IARUnappliedDetailView
        Function AddNew() As IARUnappliedDetailView
        Function Add(ByVal Item As IARUnappliedDetailView) As Integer
        Sub Remove(ByVal Item As IARUnappliedDetailView)

        Overloads Sub Fill(ByVal OrderNumber As String)
#End Region
    End Interface
End Namespace
