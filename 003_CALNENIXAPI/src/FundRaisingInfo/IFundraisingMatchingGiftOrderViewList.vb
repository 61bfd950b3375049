' Defines the typed list of matching-gift order view rows, with indexed access, creation, add and
' remove. Fill takes an order number string and a Decimal line number.
Namespace FundRaisingInfo

Public Interface IFundRaisingMatchingGiftOrderViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingMatchingGiftOrderView
    Function CreateNew() As IFundRaisingMatchingGiftOrderView
    Function AddNew() As IFundRaisingMatchingGiftOrderView
    Function Add(ByVal Item As IFundRaisingMatchingGiftOrderView) As Integer
    Sub Remove(ByVal Item As IFundRaisingMatchingGiftOrderView)
    Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)


End Interface

End Namespace
