' Typed collection of IFAR700Exception items whose Fill takes the same reporting job and AR
' transaction pair, in that order, as IFAR700ARTransactions.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR700Exceptions
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFAR700Exception
        Function CreateNew() As IFAR700Exception
        Function AddNew() As IFAR700Exception
        Function Add(ByVal Item As IFAR700Exception) As Integer
        Sub Remove(ByVal Item As IFAR700Exception)
        Overloads Sub Fill(ByVal ReportingJobId As Long, ByVal ARTransactionNumber As Long)
    End Interface
End Namespace
