' Typed list of warehouse bins, reached from IProductWarehouse.Bins, with typed Item, create, add
' and remove members.
Namespace ProductInfo
''' <summary>
''' Interface for the ProductWarehousebin Business Object list.
''' </summary>
Public Interface IProductWarehouseBins
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductWarehouseBin

    Function CreateNew() As IProductWarehouseBin

    Function AddNew() As IProductWarehouseBin

    Function Add(ByVal Item As IProductWarehouseBin) As Integer

    Shadows Sub Remove(ByVal Item As IProductWarehouseBin)

    ''' <summary>
    ''' Fill takes the same four String keys the bin exposes, in order from OrganizationId to
    ''' BinLocation.
    ''' </summary>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal WarehouseId As String, ByVal BinLocation As String)

End Interface
End Namespace
