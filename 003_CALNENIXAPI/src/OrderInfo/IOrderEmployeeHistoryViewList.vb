' Declares the typed collection of IOrderEmployeeHistoryView rows. Fill takes order number, record
' type, a Decimal line number and an OpenBalance string, which matches the String type of each
' row's OpenBalance.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderEmployeeHistoryViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderEmployeeHistoryView

    Function CreateNew() As IOrderEmployeeHistoryView
    Function AddNew() As IOrderEmployeeHistoryView
    Function Add(ByVal Item As IOrderEmployeeHistoryView) As Integer
    Sub Remove(ByVal Item As IOrderEmployeeHistoryView)

    Sub Fill(ByVal OrderNumber As String, ByVal RecordType As String, ByVal OrderLineNumber As Decimal, ByVal OpenBalance As String)
End Interface
End Namespace
