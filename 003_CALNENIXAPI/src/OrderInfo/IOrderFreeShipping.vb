' Describes one free shipping rule for an organization unit. It holds valid-from and valid-to
' dates, flags for members-only, market-code-only and coupon-only, and two order total amounts, a
' general one and one for members only.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace OrderInfo
Public Interface IOrderFreeShipping
    Inherits IBusinessObject

    Property FreeShippingId As String
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property Description As String
    ''' <summary>
    ''' ActiveFlag is read-only. Every other member except OrgUnitInfo is writable, including the
    ''' audit fields and ConcurrencyId.
    ''' </summary>
    ReadOnly Property ActiveFlag As Boolean
    Property ValidFromDate As Date
    Property ValidToDate As Date
    Property MembersOnlyFlag As Boolean
    Property MarketCodeOnlyFlag As Boolean
    Property CouponOnlyFlag As Boolean
    Property OrderTotalAmount As Decimal
    Property MembersOnlyOrderTotalAmount As Decimal
    Property AddedBy As String
    Property AddedOn As Date
    Property ChangedBy As String
    Property ChangedOn As Date
    Property ConcurrencyId As Long

    ReadOnly Property OrgUnitInfo As IApplicationOrganizationUnit

End Interface
End Namespace
