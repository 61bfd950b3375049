' Contract for one sales-tax line tied to an AR transaction and an order sales-tax id, holding the
' order line, transaction date and base tax amount, with read-only audit and concurrency fields.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IARTransactionTax
        Inherits IBusinessObject

        Property ARTransactionNumber() As Long
        Property OrderSalesTaxId() As Long
        Property OrderNumber() As String
        Property OrderLineNumber() As Decimal
        Property TransactionDate() As Date
        Property BaseTaxAmount() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
    End Interface
End Namespace
