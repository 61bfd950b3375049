' Models a product's inventory header: identity and ISBN, costing settings (method, average and
' extended unit cost, cost date, COGS and inventory accounts), reorder rules and vendor.
' Per-location Details and a Transactions history hang beneath it as child collections. The
' quantity and value totals are read-only, and stock changes go through the Boolean-returning
' receive, adjust, validate and transfer methods. The costing helpers expose the current quantity,
' the current average and a computed new average, and the New* properties expose the figures after
' a transaction.
Namespace InventoriedProductInfo
Public Interface IInventoryProduct
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "
    ''' <summary>
    ''' ProductId is a Long and is the same key that IInventoryProducts.Fill and
    ''' IInventoryProductDetails.Fill take.
    ''' </summary>
    Property ProductId() As Long
    Property ISBN() As String
    Property InventoriedFlag() As Boolean
    Property AllowBackordersFlag() As Boolean
    Property UnitWeight() As Decimal
    Property CostMethodCode() As CALNENIX.API.Core.ICode
    Property CostMethodCodeString() As String
    Property AverageUnitCost() As Decimal
    Property CostDate() As Date
    Property ReorderLevel() As Long
    Property ReorderQuantity() As Long
    Property VendorMasterCustomer() As String
    ''' <summary>
    ''' Int32 is the same type as Integer. It therefore lines up with the Integer vendor sub-ID
    ''' parameters of ReceiveInventory and IsVendorValidForTransaction without conversion.
    ''' </summary>
    Property VendorSubCustomer() As Int32

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

    Property NextInventoryReceiptDate() As Date

#End Region

#Region " Child Properties "
    ReadOnly Property Details() As IInventoryProductDetails
    ReadOnly Property Product() As CALNENIX.API.ProductInfo.IProduct
    ReadOnly Property Transactions() As CALNENIX.API.InventoriedProductInfo.IInventoryTransactions
    ReadOnly Property VendorInfo() As CALNENIX.API.CustomerInfo.ICustomer
#End Region

#Region " Methods "
    ''' <summary>
    ''' IsValidForTransaction is a read-only property even though it sits in the Methods region, so
    ''' it is read without arguments.
    ''' </summary>
    ReadOnly Property IsValidForTransaction() As Boolean
#End Region

    ''' <summary>
    ''' The Total* quantities and the POS figures are read-only Longs. To change stock, callers use
    ''' the business methods below and do not write these values.
    ''' </summary>
    ReadOnly Property TotalBackorderedQuantity() As Long
    ReadOnly Property TotalOnBooksQuantity() As Long
    ReadOnly Property TotalOnShelfQuantity() As Long
    ReadOnly Property TotalCommittedQtyWithNoPackingSlip() As Long
    ReadOnly Property TotalCommittedQtyWithPackingSlip() As Long
    ReadOnly Property TotalAvailableQuantity() As Long
    ReadOnly Property TotalAvailableQuantityExceptPOS() As Long
    ReadOnly Property TotalBackorderedQuantityExceptPOS() As Long
    ReadOnly Property POSQuantity() As Long
    ReadOnly Property POSBackorderedQuantity() As Long
    ReadOnly Property TotalInventoryValue() As Decimal
    ''' <summary>
    ''' Inside an implementation of ReceiveInventory or GetNewAverageCost, the parameter named
    ''' NewAverageCost shadows this property. The property must be qualified with Me there.
    ''' </summary>
    ReadOnly Property NewAverageCost() As Decimal
    ReadOnly Property NewTotalInventoryQuantity() As Long
    ReadOnly Property NewTotalInventoryValue() As Decimal

#Region " Business Methods "
    ''' <summary>
    ''' Every optional parameter defaults to Nothing. For the Decimal and Integer parameters that
    ''' means 0, so an omitted UnitCost, TotalCost or NewAverageCost cannot be told apart from an
    ''' explicit 0. The String parameters arrive as Nothing. For example, ReceiveInventory(w, b, d,
    ''' 10) passes UnitCost = 0, VendorSubCustID = 0 and PONumber = Nothing.
    ''' </summary>
    Function ReceiveInventory(ByVal Warehouse As String, ByVal BinLocation As String, ByVal ReceiptDate As Date, ByVal Quantity As Long, Optional ByVal UnitCost As Decimal = Nothing, Optional ByVal TotalCost As Decimal = Nothing, Optional ByVal VendorMastCustID As String = Nothing, Optional ByVal VendorSubCustID As Integer = Nothing, Optional ByVal ShippedBy As String = Nothing, Optional ByVal PONumber As String = Nothing, Optional ByVal VendorReference As String = Nothing, Optional ByVal NewAverageCost As Decimal = Nothing) As Boolean
    ''' <summary>
    ''' AdjustmentType is passed as a String, while AdjustmentCodeList exposes a coded list
    ''' alongside it. The optional Comments arrives as Nothing when omitted.
    ''' </summary>
    Function AdjustInventory(ByVal Warehouse As String, ByVal BinLocation As String, ByVal AdjustmentDate As Date, ByVal Quantity As Long, ByVal AdjustmentType As String, Optional ByVal Comments As String = Nothing) As Boolean
    ''' <summary>
    ''' ValidateInventory takes the same warehouse, bin, quantity and type as AdjustInventory,
    ''' without the date and comments. A caller can therefore run it first with identical values
    ''' before committing the adjustment.
    ''' </summary>
    Function ValidateInventory(ByVal Warehouse As String, ByVal BinLocation As String, ByVal Quantity As Long, ByVal AdjustmentType As String) As Boolean
    ''' <summary>
    ''' The two TransferInventory overloads differ only by a trailing Comments String, and VB picks
    ''' between them by argument count.
    ''' </summary>
    Function TransferInventory(ByVal WarehouseFrom As String, ByVal BinLocationFrom As String, ByVal WarehouseTo As String, _
    ByVal BinLocationTo As String, ByVal TransferDate As Date, ByVal Quantity As Long) As Boolean
    Function TransferInventory(ByVal WarehouseFrom As String, ByVal BinLocationFrom As String, ByVal WarehouseTo As String, _
    ByVal BinLocationTo As String, ByVal TransferDate As Date, ByVal Quantity As Long, ByVal Comments As String) As Boolean
    Function GetCurrentTotalInventoryQuantity() As Long
    Function GetCurrentAverageCost() As Decimal
    ''' <summary>
    ''' GetNewAverageCost receives the current quantity, the transaction quantity and the unit cost
    ''' as arguments. A caller can feed it GetCurrentTotalInventoryQuantity and a candidate cost. An
    ''' omitted NewAverageCost arrives as 0.
    ''' </summary>
    Function GetNewAverageCost(ByVal CurrentTotalQty As Long, ByVal TxnQty As Long, ByVal NewUnitCost As Decimal, Optional ByVal NewAverageCost As Decimal = Nothing) As Decimal
    ''' <summary>
    ''' Both checks return only a Boolean and give no reason for a false result.
    ''' </summary>
    Function IsBinAssignedToAnotherProduct(ByVal Warehouse As String, ByVal BinLocation As String) As Boolean
    Function IsVendorValidForTransaction(ByVal VendorMasterCustId As String, ByVal VendorSubCustId As Integer) As Boolean
    Function GetCurrentTotalInventoryValue() As Decimal
    Function GetCurrentAverageUnitCostExtended() As Decimal
#End Region

    ''' <summary>
    ''' The COGS and inventory accounts follow the same ICode plus String pairing as the coded
    ''' fields above.
    ''' </summary>
    Property CogsAccount() As CALNENIX.API.Core.ICode
    Property CogsAccountString() As String
    Property InventoryAccount() As CALNENIX.API.Core.ICode
    Property InventoryAccountString() As String
    ReadOnly Property TotalCommittedQty() As Long
    ReadOnly Property AdjustmentCodeList() As CALNENIX.API.Core.ICodeList
    Property AverageUnitCostExtended() As Decimal
    ReadOnly Property TotalInventoryValueOnBooks() As Decimal
    Property LimitedQuantityThreshold() As Integer
    Property WebDisplayOutOfStockFlag() As Boolean
    ''' <summary>
    ''' Date is a value type, so this property cannot be null. Assigning Nothing stores
    ''' Date.MinValue (1/1/0001), which callers must treat as unset.
    ''' </summary>
    Property PreorderAvailableDate() As Date
    ReadOnly Property IsPreOrder() As Boolean
End Interface
End Namespace
