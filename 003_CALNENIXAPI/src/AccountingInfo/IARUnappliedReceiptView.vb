' Read-only projection of unapplied receipts, giving amounts in base and actual currency, the
' receipt status as both ICode and text, and batch and payor details. The paired list interface
' offers indexing, create, add and remove but declares no Fill of its own.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IARUnappliedReceiptView
        Inherits IBusinessObject

        ReadOnly Property ARTransactionNumber As Long
        ReadOnly Property TransactionDate As Date
        ReadOnly Property OrderNumber As String
        ReadOnly Property ReceiptNumber As Long
        ReadOnly Property BaseAmount As Decimal
        ReadOnly Property ActualAmount As Decimal
        ReadOnly Property ActualCurrencyCode As String
        ReadOnly Property ExchangeRate As Decimal
        ''' <summary>
        ''' AvailableForTransfer is typed as a String, not a Boolean.
        ''' </summary>
        ReadOnly Property AvailableForTransfer As String
        ReadOnly Property ReceiptStatusCode As ICode
        ReadOnly Property ReceiptStatusCodeString As String
        ReadOnly Property Batch As String
        ReadOnly Property PayorId As String
        ReadOnly Property LabelName As String

        ''' <summary>
        ''' This is the only writable member of the view; every other member has a getter only.
        ''' </summary>
        Property CreditCardFlag() As Boolean

    End Interface

    Public Interface IARUnappliedReceiptViewList
        Inherits IBusinessObjectCollection

#Region "Indexers"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IARUnappliedReceiptView
#End Region

#Region "Methods"
        Function CreateNew() As IARUnappliedReceiptView
        Function AddNew() As IARUnappliedReceiptView
        Function Add(ByVal Item As IARUnappliedReceiptView) As Integer
        Sub Remove(ByVal Item As IARUnappliedReceiptView)

#End Region

    End Interface

End Namespace
