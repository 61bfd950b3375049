' Typed collection of IARTransactionTax items whose Fill takes the transaction number together
' with the order sales-tax id, the same pair IARTransactionTax exposes.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IARTransactionTaxes
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IARTransactionTax
        Function CreateNew() As IARTransactionTax
        Function AddNew() As IARTransactionTax
        Function Add(ByVal Item As IARTransactionTax) As Integer
        Sub Remove(ByVal Item As IARTransactionTax)
        Overloads Sub Fill(ByVal ARTransactionNumber As Long, ByVal OrderSalesTaxId As Long)
    End Interface
End Namespace
