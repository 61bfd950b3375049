' Declares a row combining a product with an order line and its customer. It holds the product
' code and name, the order number, line, status, date, invoice, quantity and amounts, the customer
' ids and names, and the advertising product and media code. Every member is ReadOnly, so callers
' can read these rows but not change them through this interface.
Imports CALNENIX.API.Core

Namespace ProductInfo
   Public Interface IProductReviewAdvertiserView
      Inherits IBusinessObject

      ReadOnly Property ProductId() As Long
      ReadOnly Property ProductCode() As String
      ReadOnly Property ShortName() As String
      ReadOnly Property MasterProductFlag() As Boolean
      ReadOnly Property OrderNumber() As String
      ReadOnly Property OrderLineNumber() As Decimal
      ReadOnly Property LineStatusCode() As ICode
      ReadOnly Property LineStatusCodeString As String
      ReadOnly Property OrderDate() As Date
      ReadOnly Property OrderNoLineNumber() As String
      ReadOnly Property InvoiceNumber() As String
      ReadOnly Property OrderQuantity() As Int64
      ReadOnly Property BaseTotalAmount() As Decimal
      ReadOnly Property MasterCustomerId() As String
      ReadOnly Property SubCustomerId() As Int32
      ReadOnly Property LastFirstName() As String
      ReadOnly Property LabelName() As String
      ReadOnly Property TotalPaid() As Decimal
      ReadOnly Property Balance() As Decimal
      ReadOnly Property AdvertisingProductId() As Long
      ReadOnly Property MediaCode() As String
      ReadOnly Property SearchName() As String

   End Interface
End Namespace
