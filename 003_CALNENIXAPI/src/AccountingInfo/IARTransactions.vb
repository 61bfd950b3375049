' Typed collection of IARTransaction items whose Fill takes a single AR transaction number;
' IARVoucher exposes one of these through its Transactions property.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IARTransactions
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IARTransaction
        Function CreateNew() As IARTransaction
        Function AddNew() As IARTransaction
        Function Add(ByVal Item As IARTransaction) As Integer
        Sub Remove(ByVal Item As IARTransaction)
        Overloads Sub Fill(ByVal ARTransactionNumber As Long)
    End Interface
End Namespace
