' Holds a latitude and longitude for a customer address, keyed by a get-only Decimal id.
' CustomerAddressId and ConcurrencyId are Strings here, and GeographicLocation is typed Object, so
' callers must cast it.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAddressGeographicLocation
        Inherits IBusinessObject

        ReadOnly Property CustomerAddressGeographicLocationId As Decimal
        Property CustomerAddressId As String
        Property Latitude As Decimal
        Property Longitude As Decimal
        ReadOnly Property GeographicLocation As Object

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As String
    End Interface

End Namespace
