Namespace ProductInfo
''' <summary>
''' Interface for the Product Star Ratings Business Object list.
''' </summary>
Public Interface IProductStarRatings
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductStarRating

    Function CreateNew() As IProductStarRating

    Function AddNew() As IProductStarRating

    Function Add(ByVal Item As IProductStarRating) As Integer

    Shadows Sub Remove(ByVal Item As IProductStarRating)

    ''' <summary>
    ''' This Fill is keyed by a rating id, not by a product id as in the summary list's Fill.
    ''' </summary>
    Sub Fill(ByVal ProductStarRatingId As Int64)

End Interface
End Namespace
