' Declares a writable mapping of a customer to a country, postal code and primary search group
' within an organization and unit, with read-only audit fields. CountryCode appears both as an
' ICode and as a String.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPostalMap
        Inherits IBusinessObject

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        Property PostalCode() As String
        Property PrimarySearchGroup() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property OrganizationID() As String
        Property OrganizationUnitID() As String

    End Interface
End Namespace
