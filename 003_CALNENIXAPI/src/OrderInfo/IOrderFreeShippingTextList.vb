' Declares the typed collection of IOrderFreeShippingText items. Fill takes FreeShippingTextId
' together with organization and organization unit.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderFreeShippingTextList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderFreeShippingText

    Function CreateNew() As IOrderFreeShippingText
    Function AddNew() As IOrderFreeShippingText

    Function Add(ByVal Item As IOrderFreeShippingText) As Integer
    Sub Remove(ByVal Item As IOrderFreeShippingText)

    Sub Fill(ByVal FreeShippingTextId As Long, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)

End Interface
End Namespace
