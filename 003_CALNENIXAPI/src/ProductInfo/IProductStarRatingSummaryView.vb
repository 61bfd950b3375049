' Declares a read-only summary of a product's star ratings, with identity and status fields,
' e-commerce availability and the review totals. No member has a setter, so consumers can only
' read it. IProductStarRatingSummaryViewList holds these and fills them by product id.
Option Strict On

Namespace ProductInfo
''' <summary>
''' Interface for the Product Star Rating Summary Business Object.
''' </summary>
Public Interface IProductStarRatingSummaryView
    Inherits CALNENIX.API.Core.IBusinessObject

    ReadOnly Property OrganizationId() As String

    ReadOnly Property OrganizationUnitId() As String

    ReadOnly Property ProductId() As Int64

    ReadOnly Property ProductCode() As String

    ReadOnly Property ParentProduct() As String

    ReadOnly Property Subsystem() As String

    ReadOnly Property ShortName() As String

    ReadOnly Property ProductStatusCode() As CALNENIX.API.Core.ICode

    ReadOnly Property ProductStatusCodeString() As String

    ReadOnly Property AvailableToOrdersFlag() As Boolean

    ReadOnly Property ActiveFlag() As Boolean

    ReadOnly Property EcommerceFlag() As Boolean

    ''' <summary>
    ''' Date is a value type, so these never hold Nothing; an unset window reads as Date.MinValue.
    ''' </summary>
    ReadOnly Property EcommerceBeginDate() As Date

    ReadOnly Property EcommerceEndDate() As Date

    ReadOnly Property TotalReviews() As Integer

    ReadOnly Property AverageStars() As Decimal

End Interface
End Namespace
