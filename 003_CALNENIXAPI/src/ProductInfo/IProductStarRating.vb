' Declares one customer review of a product, with the reviewer's ids, a star rating, title,
' comments, review date and an order number and line. It also holds an inappropriate flag with its
' date and the flagging customer. Read-only members add reviewer and flagger names,
' HasAssociatedOrderFlag and audit stamps.
Imports CALNENIX.API.Core

Namespace ProductInfo


    Public Interface IProductStarRating
        Inherits IBusinessObject

        Property ProductStarRatingId() As Long
        Property ProductId() As Long
        Property ReviewerMasterCustomerId() As String
        Property ReviewerSubCustomerId() As Integer
        ''' <summary>
        ''' StarRating is a Decimal here, while IProductStarRatingAppropriateView exposes its
        ''' StarRating as an Integer.
        ''' </summary>
        Property StarRating() As Decimal
        Property Comments() As String
        Property ReviewDate() As Date
        Property OrderNumber() As String
        Property OrderLineNumber() As Decimal
        Property InappropriateFlag() As Boolean
        Property InappropriateFlagDate() As Date
        Property FlaggedByMasterCustomerId() As String
        Property FlaggedBySubCustomerId() As Integer
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property ReviewerLastFirstName() As String
        ReadOnly Property FlaggedByLastFirstName() As String
        ReadOnly Property HasAssociatedOrderFlag() As Boolean
        Property RatingTitle() As String


    End Interface

End Namespace
