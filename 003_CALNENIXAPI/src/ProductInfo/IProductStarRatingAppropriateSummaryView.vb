' Declares a read-only per-product summary of review count and average stars.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductStarRatingAppropriateSummaryView
      Inherits IBusinessObject

      ReadOnly Property ProductId As Long
      ReadOnly Property TotalReviews As Integer
      ReadOnly Property AverageStars As Decimal

   End Interface
End Namespace
