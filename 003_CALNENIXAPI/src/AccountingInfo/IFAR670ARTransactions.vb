' Typed collection of IFAR670ARTransaction items, supporting indexing, creation, add and remove.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR670ARTransactions
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFAR670ARTransaction
        Function CreateNew() As IFAR670ARTransaction
        Function AddNew() As IFAR670ARTransaction
        Function Add(ByVal Item As IFAR670ARTransaction) As Integer
        Sub Remove(ByVal Item As IFAR670ARTransaction)
        ''' <summary>
        ''' Fill narrows by transaction number, order number, Decimal order line and reporting job
        ''' id together.
        ''' </summary>
        Overloads Sub Fill(ByVal ARTransactionNumber As Long, ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal ReportingJobId As Long)
    End Interface
End Namespace
