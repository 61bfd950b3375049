' Describes one staged upload row that ties an order line to shipment data under a reporting job:
' product and parent product, quantity, ship date, tracking number and ship-to customer, with a
' record status code and error text. The child properties expose the related order line, products
' and customer through the imported OrderInfo, ProductInfo and CustomerInfo contracts.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo

Namespace InventoriedProductInfo
Public Interface IINV610Upload
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "
    Property ReportingJobId() As Long
    Property OrderNumber() As String
    ''' <summary>
    ''' OrderLineNumber is a Decimal here but an Integer on IInventoryTransaction. Copying it there
    ''' narrows and needs an explicit conversion under Option Strict.
    ''' </summary>
    Property OrderLineNumber() As Decimal
    Property ParentProduct() As String
    Property ProductCode() As String
    Property OrderQuantity() As Long
    Property ShipDate() As Date
    Property TrackingNumber() As String
    Property ShipMasterCustomerId() As String
    Property ShipSubCustomerId() As Integer
    Property RecordStatusCode() As CALNENIX.API.Core.ICode
    Property RecordStatusCodeString() As String

    Property ErrorText() As String

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long



#End Region

#Region " Child Properties "
    ReadOnly Property OrderInfo() As IOrderDetail
    ReadOnly Property ParentProductInfo() As IProduct
    ReadOnly Property Product() As IProduct
    ReadOnly Property ShipCustomerInfo() As ICustomer

    ''' <summary>
    ''' ShipViaCode is a plain String here, whereas IInventoryTransaction types its ShipViaCode as
    ''' an ICode with a String twin.
    ''' </summary>
    Property ShipViaCode() As String
#End Region

    ''' <summary>
    ''' This combined key has no setter. Change OrderNumber and OrderLineNumber to alter it.
    ''' </summary>
    ReadOnly Property OrderNumberOrderLineNumber() As String
End Interface

End Namespace
