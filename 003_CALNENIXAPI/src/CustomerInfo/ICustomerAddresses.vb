' Typed collection of ICustomerAddress items whose Shadows members retype the base collection's
' access methods. Fill takes a single customer address id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAddresses
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAddress
        Shadows Function CreateNew() As ICustomerAddress
        Shadows Function AddNew() As ICustomerAddress
        Shadows Function Add(Item As ICustomerAddress) As Integer
        Shadows Sub Remove(Item As ICustomerAddress)
        Sub Fill(ByVal CustomerAddressId As Long)
    End Interface

End Namespace
