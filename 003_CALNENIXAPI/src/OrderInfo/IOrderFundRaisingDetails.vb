' Declares the typed collection of IOrderFundRaisingDetail items, with a Fill keyed by order
' number and Integer line number. IOrderFundRaisingDetail.MatchedGiftOrders returns this type.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderFundRaisingDetails
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderFundRaisingDetail

  
    Function CreateNew() As IOrderFundRaisingDetail
    Function AddNew() As IOrderFundRaisingDetail

    Function Add(ByVal Item As IOrderFundRaisingDetail) As Integer
    Sub Remove(ByVal Item As IOrderFundRaisingDetail)

    Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer)

End Interface
End Namespace
