' Declares the typed collection of IOrderFreeShippingInfoView rows. Fill takes only organization
' and organization unit, the two keys each row exposes.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderFreeShippingInfoViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderFreeShippingInfoView

    Function CreateNew() As IOrderFreeShippingInfoView
    Function AddNew() As IOrderFreeShippingInfoView
    Function Add(ByVal Item As IOrderFreeShippingInfoView) As Integer
    Sub Remove(ByVal Item As IOrderFreeShippingInfoView)

    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
