' Declares a read-only review row with the rating id, product, Integer star rating, reviewer name,
' DateTime review date, comments and title.
Imports CALNENIX.API.Core

Namespace ProductInfo
   Public Interface IProductStarRatingAppropriateView
      Inherits IBusinessObject

      ReadOnly Property ProductStarRatingId As Long
      ReadOnly Property ProductId As Long
      ReadOnly Property StarRating As Integer
      ReadOnly Property ReviewerName As String
      ReadOnly Property ReviewDate As DateTime
      ReadOnly Property Comments As String
      ReadOnly Property RatingTitle As String

   End Interface

End Namespace
