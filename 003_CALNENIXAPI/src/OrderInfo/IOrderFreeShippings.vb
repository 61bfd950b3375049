' Declares the typed collection of IOrderFreeShipping items. Fill takes the string FreeShippingId
' plus organization and organization unit.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderFreeShippings
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderFreeShipping

    Function CreateNew() As IOrderFreeShipping
    Function AddNew() As IOrderFreeShipping
    Function Add(ByVal Item As IOrderFreeShipping) As Integer
    Sub Remove(ByVal Item As IOrderFreeShipping)

    Sub Fill(ByVal FreeShippingId As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
