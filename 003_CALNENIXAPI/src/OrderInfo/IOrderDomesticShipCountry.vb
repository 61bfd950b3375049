' Describes one country entry for an organization unit. It has writable organization, unit and
' country code fields, read-only audit fields and ConcurrencyId, and a CountryCodeInfo link to an
' IApplicationCountry.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace OrderInfo
Public Interface IOrderDomesticShipCountry
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property CountryCode As String

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Long

    ReadOnly Property CountryCodeInfo As IApplicationCountry

End Interface
End Namespace
