' Typed collection of ICustomerBiography items whose Shadows members retype the base collection's
' access methods. Fill takes a single biography id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerBiographies
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerBiography
        Shadows Function CreateNew() As ICustomerBiography
        Shadows Function AddNew() As ICustomerBiography
        Shadows Function Add(Item As ICustomerBiography) As Integer
        Shadows Sub Remove(Item As ICustomerBiography)
        Sub Fill(ByVal CustomerBiographyId As Long)
    End Interface

End Namespace
