' Describes one stock location row for a product, keyed by product, warehouse and bin within an
' organization and unit. It carries on-books, on-shelf, committed, available, backordered and
' adjusted quantities and a backorder date. Read-only child properties expose the bin, warehouse
' and organization unit lookups and the row's transaction history.
Namespace InventoriedProductInfo
Public Interface IInventoryProductDetail
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "
    Property ProductId() As Long
    ''' <summary>
    ''' PrioritySeq is an Integer that plays no part in the Fill key of IInventoryProductDetails.
    ''' </summary>
    Property PrioritySeq() As Integer
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property OnBooksQuantity() As Long
    Property ShippedNumberInventoryQuantity() As Long 'this is the packed not yet shipped, committed
    Property OnShelfQuantity() As Long
    Property CommittedQtyWithPackingSlip() As Long 'this is the packing slip not yet issued , committed
    Property CommittedQtyWithNoPackingSlip() As Long 'this is the sold out pending release, committed
    Property AvailableQuantity() As Long  ' show always the positive value
    Property BackorderedQuantity() As Long
    Property AdjustedQuantity() As Long
    ''' <summary>
    ''' BackorderDate is a Date value type, so an unset value reads as Date.MinValue and never as
    ''' null.
    ''' </summary>
    Property BackorderDate() As Date

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Child Properties "
    ReadOnly Property Transactions() As CALNENIX.API.InventoriedProductInfo.IInventoryTransactions

#End Region

    Property ActiveFlag() As Boolean
    Property WarehouseId() As String
    Property BinLocation() As String
    ReadOnly Property BinLocationInfo() As CALNENIX.API.ProductInfo.IProductWarehouseBin
    ReadOnly Property WarehouseInfo() As CALNENIX.API.ProductInfo.IProductWarehouse
    ''' <summary>
    ''' CanSkipUpdateCheck is a settable flag on the row itself, so the choice travels with the
    ''' instance and is not passed per call.
    ''' </summary>
    Property CanSkipUpdateCheck() As Boolean
    Property WarehouseList() As CALNENIX.API.Core.ICodeList
    ''' <summary>
    ''' TotalCommitted and NetAvailableQuantity have no setter. Change the committed and available
    ''' fields above to alter what they report.
    ''' </summary>
    ReadOnly Property TotalCommitted() As Long
    ReadOnly Property NetAvailableQuantity() As Long
    ReadOnly Property OrganizationInfo() As CALNENIX.API.ApplicationInfo.IApplicationOrganizationUnit


    Property IncludeOnPackingSlipFlag() As Boolean

End Interface
End Namespace
