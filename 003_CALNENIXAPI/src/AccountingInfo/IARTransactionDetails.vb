' Typed collection of IARTransactionDetail items with indexed access, create, add and remove, plus
' a Fill that takes transaction number, organization, account and function code.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IARTransactionDetails
        Inherits IBusinessObjectCollection
#Region "Indexers"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IARTransactionDetail
#End Region

#Region "Methods"
        Function CreateNew() As IARTransactionDetail
        Function AddNew() As IARTransactionDetail
        Function Add(ByVal Item As IARTransactionDetail) As Integer

        Sub Remove(ByVal Item As IARTransactionDetail)

        ''' <summary>
        ''' Overloads keeps any inherited Fill visible instead of hiding it.
        ''' </summary>
        Overloads Sub Fill(ByVal ARTransactionNumber As Long,
            ByVal OrganizationId As String,
            ByVal Account As String,
            ByVal TransactionFunctionCode As String)
#End Region
    End Interface
End Namespace
