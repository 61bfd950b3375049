' Declares one warehouse, keyed by OrganizationId, OrganizationUnitId and a String WarehouseId,
' with address, flags, read-only audit fields and its Bins list. Read-only properties also expose
' four IShippingMaintenanceOrders lists and an INV610 mapping master with ship-via mappings.
' IProductWarehouses fills warehouses by the same three keys, and IProductWarehouseBins fills bins
' by those keys plus BinLocation.
Imports CALNENIX.API.Core
Imports CALNENIX.API.InventoriedProductInfo

Namespace ProductInfo
''' <summary>
''' Interface for the ProductWarehouse Business Object.
''' </summary>
Public Interface IProductWarehouse
    Inherits CALNENIX.API.Core.IBusinessObject

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    Property WarehouseName() As String

    Property PostalCode() As String

    Property WarehouseDescription() As String

    Property PosFlag() As Boolean

    Property ValidateBinsFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    Property ActiveFlag() As Boolean

    ReadOnly Property Bins() As IProductWarehouseBins

    Property WarehouseId() As String

    Property CountryCode() As CALNENIX.API.Core.ICode

    Property CountryCodeString() As String

    ''' <summary>
    ''' The four order lists share one type and are all read-only; they differ only in the property
    ''' used to reach them.
    ''' </summary>
    ReadOnly Property OrdersWithNoPackingSlip() As CALNENIX.API.Core.IShippingMaintenanceOrders

    ReadOnly Property OrdersWithPackingSlipButNotInvoiced() As CALNENIX.API.Core.IShippingMaintenanceOrders

    ReadOnly Property OrdersReadyForShipping() As CALNENIX.API.Core.IShippingMaintenanceOrders

    ReadOnly Property OrdersShipped() As CALNENIX.API.Core.IShippingMaintenanceOrders

    ReadOnly Property MappingMaster() As CALNENIX.API.InventoriedProductInfo.IINV610MappingMaster

    ReadOnly Property ShipViaMappings() As CALNENIX.API.InventoriedProductInfo.IINV610ShipviaMappings

    ''' <summary>
    ''' Both mapping methods take no arguments and return only a Boolean, so the caller cannot name
    ''' a mapping and gets no detail beyond the flag.
    ''' </summary>
    Function CreateNewMapping() As Boolean

    Function DeleteMapping() As Boolean

End Interface
End Namespace
