' Typed collection of ICustomerAddressGeographicLocation items. The Shadows members give typed
' Item, CreateNew, AddNew, Add and Remove, and Fill takes only the Decimal location id as its key.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAddressGeographicLocations
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAddressGeographicLocation
        Shadows Function CreateNew() As ICustomerAddressGeographicLocation
        Shadows Function AddNew() As ICustomerAddressGeographicLocation
        Shadows Function Add(Item As ICustomerAddressGeographicLocation) As Integer
        Shadows Sub Remove(Item As ICustomerAddressGeographicLocation)
        Sub Fill(ByVal CustomerAddressGeographicLocationId As Decimal)
    End Interface

End Namespace
