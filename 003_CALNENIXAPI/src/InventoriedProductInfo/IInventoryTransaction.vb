' Records one inventory movement: a numbered transaction for a product at a warehouse and bin
' within an organization and unit. It carries type and adjustment codes, vendor, PO, order and
' ship-via references, quantity and cost, and costing snapshot fields. Read-only child properties
' look up the related warehouse, bin, vendor, product and order line.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrderInfo

Namespace InventoriedProductInfo
Public Interface IInventoryTransaction
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "
    Property InventoryTransactionNumber() As Long
    Property ProductId() As Long
    Property ParentProduct() As String
    Property ProductCode() As String
    Property TransactionDate() As Date
    ''' <summary>
    ''' The type, adjustment and ship-via fields each come as an ICode with a String twin, matching
    ''' the pattern used across these contracts.
    ''' </summary>
    Property TransactionTypeCode() As CALNENIX.API.Core.ICode
    Property TransactionTypeCodeString() As String
    Property AdjustmentCode() As CALNENIX.API.Core.ICode
    Property AdjustmentCodeString() As String
    Property VendorMasterCustomer() As String
    Property VendorSubCustomer() As Integer
    Property VendorReferenceNumber() As String
    Property PONumber() As String
    Property OrderNumber() As String
    Property ShipViaCode() As CALNENIX.API.Core.ICode
    Property ShipViaCodeString() As String
    Property TransactionQuantity() As Long
    Property UnitCost() As Decimal
    Property TotalCost() As Decimal
    ''' <summary>
    ''' CurrentAverageCost, CurrentTotalInventoryQuantity and NewAverageCost are settable here. A
    ''' transaction can therefore store the before and after figures that IInventoryProduct computes
    ''' through GetCurrentAverageCost, GetCurrentTotalInventoryQuantity and GetNewAverageCost.
    ''' </summary>
    Property CurrentAverageCost() As Decimal
    Property CurrentTotalInventoryQuantity() As Long
    Property NewAverageCost() As Decimal
    Property Comments() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' OrderLineNumber is an Integer here but a Decimal on IINV610Upload. Copying an upload's line
    ''' number into this field narrows and needs an explicit conversion.
    ''' </summary>
    Property OrderLineNumber() As Integer
    Property BinLocation() As String
    Property WarehouseId() As String
#End Region

#Region " Child Properties "
    ReadOnly Property WarehouseInfo() As CALNENIX.API.ProductInfo.IProductWarehouse
    ReadOnly Property BinLocationInfo() As CALNENIX.API.ProductInfo.IProductWarehouseBin
    ReadOnly Property VendorInfo() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
    ReadOnly Property OrderLineInfo() As CALNENIX.API.OrderInfo.IOrderDetail

    ''' <summary>
    ''' NewTotalInventoryQuantity is read-only, unlike the settable CurrentTotalInventoryQuantity,
    ''' so callers cannot assign it.
    ''' </summary>
    ReadOnly Property NewTotalInventoryQuantity() As Long
#End Region
End Interface
End Namespace
