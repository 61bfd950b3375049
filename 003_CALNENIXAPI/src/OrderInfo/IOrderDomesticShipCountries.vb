' Declares the typed collection of IOrderDomesticShipCountry items. Fill takes organization,
' organization unit and country code, which are the three writable fields of each item.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderDomesticShipCountries
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDomesticShipCountry

    Function CreateNew() As IOrderDomesticShipCountry
    Function AddNew() As IOrderDomesticShipCountry
    Function Add(ByVal Item As IOrderDomesticShipCountry) As Integer
    Sub Remove(ByVal Item As IOrderDomesticShipCountry)

    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CountryCode As String)

End Interface
End Namespace
