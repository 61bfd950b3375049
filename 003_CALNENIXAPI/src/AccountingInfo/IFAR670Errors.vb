' Typed collection of IFAR670Error items whose Fill takes the order number, the Decimal order line
' and the reporting job id, the same leading fields IFAR670Error declares.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR670Errors
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFAR670Error
        Function CreateNew() As IFAR670Error
        Function AddNew() As IFAR670Error
        Function Add(ByVal Item As IFAR670Error) As Integer
        Sub Remove(ByVal Item As IFAR670Error)
        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal ReportingJobId As Long)
    End Interface
End Namespace
