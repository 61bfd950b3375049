' Holds one biography text for a customer, keyed by its own id and scoped to an organization and
' organization unit, with get-only audit stamps and concurrency id.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerBiography
        Inherits IBusinessObject

        Property CustomerBiographyId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property BiographyText As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
    End Interface

End Namespace
