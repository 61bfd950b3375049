' Defines the typed list of prize-event view rows, with indexed access, creation, add and remove,
' and a Fill that takes a single Long prize id.
Namespace FundRaisingInfo
Public Interface IFundRaisingPrizeEventViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingPrizeEventView
    Function CreateNew() As IFundRaisingPrizeEventView
    Function AddNew() As IFundRaisingPrizeEventView
    Function Add(ByVal Item As IFundRaisingPrizeEventView) As Integer
    Sub Remove(ByVal Item As IFundRaisingPrizeEventView)
    Sub Fill(ByVal FundRaisingEventPrizeId As Long)


End Interface
End Namespace
