' Collection contract for IINV610MappingMaster records, indexed by position through the default
' Item property and loaded by Fill.
Namespace InventoriedProductInfo
Public Interface IINV610MappingMasters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IINV610MappingMaster
    Function CreateNew() As IINV610MappingMaster
    Function AddNew() As IINV610MappingMaster
    Function Add(ByVal Item As IINV610MappingMaster) As Integer
    Sub Remove(ByVal Item As IINV610MappingMaster)
    ''' <summary>
    ''' Fill takes the key in organization, unit, warehouse order, which is the reverse of the order
    ''' in which the element declares those properties.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal WarehouseId As String)

End Interface

End Namespace
