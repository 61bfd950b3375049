' One product line under a discount, named by parent product and product code, with a read-only
' link to the IProduct and a validity check.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductDiscountDetail
    Inherits IBusinessObject

    Property ProductDiscountDetailId As Long
    ''' <summary>
    ''' This has no setter, so a detail's owning discount id cannot be changed through this
    ''' interface.
    ''' </summary>
    ReadOnly Property ProductDiscountId As String
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property ParentProduct As String
    Property ProductCode As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property Product As IProduct
    Property ProductDescription As String
    Overloads Property ActiveFlag As Boolean
    Function IsDiscountProductValid() As Boolean
End Interface
End Namespace
