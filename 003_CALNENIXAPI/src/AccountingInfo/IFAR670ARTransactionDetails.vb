' Typed collection of IFAR670ARTransactionDetail items with an indexer and create, add and remove
' members.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR670ARTransactionDetails
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFAR670ARTransactionDetail

        Function CreateNew() As IFAR670ARTransactionDetail

        Function AddNew() As IFAR670ARTransactionDetail

        Function Add(ByVal Item As IFAR670ARTransactionDetail) As Integer

        Sub Remove(ByVal Item As IFAR670ARTransactionDetail)

        ''' <summary>
        ''' Fill takes seven values: the four that IARTransactionDetails uses, plus the order
        ''' number, a Decimal order line and the reporting job id.
        ''' </summary>
        Overloads Sub Fill(ByVal ARTransactionNumber As Long,
            ByVal OrganizationId As String,
            ByVal Account As String,
            ByVal TransactionFunctionCode As String,
            ByVal OrderNumber As String,
            ByVal OrderLineNumber As Decimal,
            ByVal ReportingJobId As Long)

    End Interface
End Namespace
