' Declares the typed collection of IProductStarRatingAppropriateSummaryView rows, with create, add
' and remove members. Fill takes a ProductId, matching the view's own ProductId.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductStarRatingAppropriateSummaryViewList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductStarRatingAppropriateSummaryView
      Function CreateNew() As IProductStarRatingAppropriateSummaryView
      Function AddNew() As IProductStarRatingAppropriateSummaryView
      Function Add(ByVal Item As IProductStarRatingAppropriateSummaryView) As Integer
      Sub Remove(ByVal Item As IProductStarRatingAppropriateSummaryView)
      Sub Fill(ByVal ProductId As Long)

   End Interface

End Namespace
