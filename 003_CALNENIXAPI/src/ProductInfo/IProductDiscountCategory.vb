' Assigns a product to a discount category code within an organization and unit, with an active
' flag and read-only audit and concurrency values.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductDiscountCategory
    Inherits IBusinessObject
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property ProductId As Long
    Property DiscountCategoryCode As String
    Property ActiveFlag As Boolean

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
End Interface
End Namespace
