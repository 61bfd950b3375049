' Collection contract for IINV610ShipviaMapping rows, indexed by position, whose Fill narrows the
' rows by organization, unit, warehouse and one vendor ship-via code.
Imports CALNENIX.API.Core
Namespace InventoriedProductInfo
Public Interface IINV610ShipviaMappings
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IINV610ShipviaMapping
    Function CreateNew() As IINV610ShipviaMapping
    Function AddNew() As IINV610ShipviaMapping
    Function Add(ByVal Item As IINV610ShipviaMapping) As Integer
    Sub Remove(ByVal Item As IINV610ShipviaMapping)
    ''' <summary>
    ''' All four key parts are positional Strings, so swapping OrganizationId and WarehouseId still
    ''' compiles. Callers must match the declared order exactly.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal WarehouseId As String, ByVal VendorShipViaCode As String)

End Interface

End Namespace
