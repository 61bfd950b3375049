' Declares the typed collection of IOrderExhibitionBoothHistory items. Fill takes a single
' OrderExhibitionBoothHistoryId, so it is keyed by history id rather than by order and line.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderExhibitionBoothHistories
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderExhibitionBoothHistory

    Function CreateNew() As IOrderExhibitionBoothHistory
    Function AddNew() As IOrderExhibitionBoothHistory

    Function Add(ByVal Item As IOrderExhibitionBoothHistory) As Integer
    Sub Remove(ByVal Item As IOrderExhibitionBoothHistory)

    Sub Fill(ByVal OrderExhibitionBoothHistoryId As Long)

End Interface
End Namespace
