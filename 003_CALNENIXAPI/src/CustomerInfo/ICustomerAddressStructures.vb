' Typed collection of per-country address structure rows with Shadows members for typed access.
' Fill takes a country code and field name, and CreateDefaultStructure takes only a country code.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAddressStructures
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAddressStructure
        Shadows Function CreateNew() As ICustomerAddressStructure
        Shadows Function AddNew() As ICustomerAddressStructure
        Shadows Function Add(Item As ICustomerAddressStructure) As Integer
        Shadows Sub Remove(Item As ICustomerAddressStructure)
        Sub Fill(ByVal CountryCode As String, ByVal FieldName As String)
        Sub CreateDefaultStructure(ByVal countryCode As String)
    End Interface

End Namespace
