' Declares the typed collection of IOrderExhibitionBoothProduct items. Fill takes a single
' OrderExhibitionBoothProductId rather than order keys.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderExhibitionBoothProducts
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderExhibitionBoothProduct

  
    Function CreateNew() As IOrderExhibitionBoothProduct
    Function AddNew() As IOrderExhibitionBoothProduct

    Function Add(ByVal Item As IOrderExhibitionBoothProduct) As Integer
    Sub Remove(ByVal Item As IOrderExhibitionBoothProduct)

    Sub Fill(ByVal OrderExhibitionBoothProductId As Long)

End Interface
End Namespace
