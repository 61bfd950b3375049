' Collection contract for IInventoryProductDetail rows, indexed by position and loaded by Fill
' with a product, warehouse and bin.
Namespace InventoriedProductInfo
Public Interface IInventoryProductDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IInventoryProductDetail
    Function CreateNew() As IInventoryProductDetail
    Function AddNew() As IInventoryProductDetail
    Function Add(ByVal Item As IInventoryProductDetail) As Integer
    Sub Remove(ByVal Item As IInventoryProductDetail)
    ''' <summary>
    ''' Fill keys by product, warehouse and bin only. The element's OrganizationId and
    ''' OrganizationUnitId are not part of this lookup.
    ''' </summary>
    Overloads Sub Fill(ByVal ProductId As Long, ByVal WarehouseId As String, ByVal BinLocation As String)

End Interface
End Namespace
