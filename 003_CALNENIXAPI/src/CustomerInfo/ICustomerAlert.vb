' Holds one alert message for a customer within an organization and organization unit. It has a
' settable active flag plus get-only audit stamps and concurrency id.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAlert
        Inherits IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property AlertMessage As String
        Property ActiveFlag As Boolean

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
    End Interface

End Namespace
