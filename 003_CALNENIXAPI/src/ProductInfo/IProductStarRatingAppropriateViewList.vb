' Declares the typed collection of IProductStarRatingAppropriateView rows. Fill takes a
' ProductStarRatingId rather than a ProductId, matching the view's rating id property.
Imports CALNENIX.API.Core

Namespace ProductInfo
   Public Interface IProductStarRatingAppropriateViewList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductStarRatingAppropriateView
      Function CreateNew() As IProductStarRatingAppropriateView
      Function AddNew() As IProductStarRatingAppropriateView
      Function Add(ByVal Item As IProductStarRatingAppropriateView) As Integer
      Sub Remove(ByVal Item As IProductStarRatingAppropriateView)
      Sub Fill(ByVal ProductStarRatingId As Long)

   End Interface

End Namespace
