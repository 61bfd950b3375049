' Typed list of star-rating summary views over IBusinessObjectCollection, loaded through Fill by
' product id.
Option Strict On

Namespace ProductInfo
''' <summary>
''' Interface for the Product Star Rating Summary Business Object list.
''' </summary>
Public Interface IProductStarRatingSummaryViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductStarRatingSummaryView

    Function CreateNew() As IProductStarRatingSummaryView

    Function AddNew() As IProductStarRatingSummaryView

    Function Add(ByVal Item As IProductStarRatingSummaryView) As Integer

    ''' <summary>
    ''' Shadows hides the inherited Remove; calls made through a base-interface reference reach the
    ''' base member instead.
    ''' </summary>
    Shadows Sub Remove(ByVal Item As IProductStarRatingSummaryView)

    Sub Fill(ByVal ProductId As Int64)

End Interface
End Namespace
