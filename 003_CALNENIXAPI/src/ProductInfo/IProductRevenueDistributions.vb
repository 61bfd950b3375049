' Declares the typed collection of IProductRevenueDistribution lines, filled by product, begin
' date, revenue account and linked product. It adds a writable CurrrentDefaultDate and
' CreateRevenueDistributionFromComponents, which takes a product id and begin date and returns a
' Boolean.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductRevenueDistributions
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductRevenueDistribution
      Function CreateNew() As IProductRevenueDistribution
      Function AddNew() As IProductRevenueDistribution
      Function Add(ByVal Item As IProductRevenueDistribution) As Integer
      Sub Remove(ByVal Item As IProductRevenueDistribution)
      Sub Fill(ByVal ProductId As Long, ByVal EffectiveBeginDate As Date, ByVal RevenueAccount As String, ByVal LinkedProductId As Long)
      Property CurrrentDefaultDate() As Date
      Function CreateRevenueDistributionFromComponents(ByVal ProductID As Long, ByVal EffectiveBeginDate As Date) As Boolean

   End Interface

End Namespace
