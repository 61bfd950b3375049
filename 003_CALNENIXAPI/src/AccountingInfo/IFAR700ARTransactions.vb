' Typed collection of IFAR700ARTransaction items.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR700ARTransactions
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFAR700ARTransaction
        Function CreateNew() As IFAR700ARTransaction
        Function AddNew() As IFAR700ARTransaction
        Function Add(ByVal Item As IFAR700ARTransaction) As Integer
        Sub Remove(ByVal Item As IFAR700ARTransaction)
        ''' <summary>
        ''' Fill takes the reporting job id first and the AR transaction number second; both are
        ''' Long, so swapping them still compiles.
        ''' </summary>
        Overloads Sub Fill(ByVal ReportingJobId As Long, ByVal ARTransactionNumber As Long)
    End Interface
End Namespace
