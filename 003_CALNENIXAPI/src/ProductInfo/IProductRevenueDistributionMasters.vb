' Declares the typed collection of IProductRevenueDistributionMaster items. Fill takes ProductId,
' EffectiveBeginDate and LinkedProductId, the same three values the master exposes as writable
' properties.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductRevenueDistributionMasters
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductRevenueDistributionMaster

      Function CreateNew() As IProductRevenueDistributionMaster
      Function AddNew() As IProductRevenueDistributionMaster
      Function Add(ByVal Item As IProductRevenueDistributionMaster) As Integer
      Sub Remove(ByVal Item As IProductRevenueDistributionMaster)
      Sub Fill(ByVal ProductId As Long, ByVal EffectiveBeginDate As Date, ByVal LinkedProductId As Long)

   End Interface

End Namespace
