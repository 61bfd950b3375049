' Typed list of warehouses with typed Item, create, add and remove members and a Fill by three
' String keys.
Namespace ProductInfo
''' <summary>
''' Interface for the ProductWarehouses Business Object list.
''' </summary>
Public Interface IProductWarehouses
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductWarehouse

    Function CreateNew() As IProductWarehouse

    Function AddNew() As IProductWarehouse

    Function Add(ByVal Item As IProductWarehouse) As Integer

    Shadows Sub Remove(ByVal Item As IProductWarehouse)

    ''' <summary>
    ''' The keys match the warehouse's OrganizationId, OrganizationUnitId and WarehouseId, all
    ''' Strings.
    ''' </summary>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal WarehouseId As String)

End Interface
End Namespace
