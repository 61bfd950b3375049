' Declares a grouping record for one product, effective begin date and linked product.
' RevenueAccounts returns its IProductRevenueDistributions lines, and it shares ProductId,
' EffectiveBeginDate, LinkedProductId and the method code with those lines.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx

Namespace ProductInfo

   Public Interface IProductRevenueDistributionMaster
      Inherits IBusinessObject

      Property ProductId() As Long
      Property EffectiveBeginDate() As Date
      Property LinkedProductId() As Long
      Property EffectiveEndDate() As Date

      Property DistributionMethodCode() As ICode
         Property DistributionMethodCodeString As String

         ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long


      ReadOnly Property RevenueAccounts() As IProductRevenueDistributions
      ReadOnly Property LinkedProduct() As IProduct
      ReadOnly Property ProductInfo() As IProduct
      ReadOnly Property OrdersForAccount() As OrderInfo.IOrderDetails

   End Interface

End Namespace
