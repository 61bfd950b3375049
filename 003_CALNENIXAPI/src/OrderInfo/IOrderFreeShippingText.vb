' Describes one free shipping text record for an organization unit. It holds web display begin and
' end dates, plus two text lines and a detail URL for web and another set for mobile.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace OrderInfo
Public Interface IOrderFreeShippingText
    Inherits IBusinessObject

    Property FreeShippingTextId As Long
    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' ActiveFlag and OrgUnitInfo are the only read-only members, so the audit fields and
    ''' ConcurrencyId can be set.
    ''' </summary>
    ReadOnly Property ActiveFlag As Boolean
    Property WebDisplayBeginDate As Date
    Property WebDisplayEndDate As Date
    Property WebLine1Text As String
    Property WebLine2Text As String
    Property WebShippingDetailUrl As String

    Property MobileLine1Text As String
    Property MobileLine2Text As String
    Property MobileShippingDetailUrl As String
    Property AddedBy As String
    Property AddedOn As Date
    Property ChangedBy As String
    Property ChangedOn As Date
    Property ConcurrencyId As Long

    ReadOnly Property OrgUnitInfo As IApplicationOrganizationUnit
End Interface
End Namespace
