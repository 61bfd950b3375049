' Declares one revenue account line in a product's revenue distribution. It holds effective dates,
' a linked product, a distribution method code, a deferred account, a percentage, a priority and a
' minimum amount. It exposes GL account lookups and descriptions for both accounts,
' OrdersForAccount, an IsAccountPairAlreadyExist check and a PreventRecursion flag.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx

Namespace ProductInfo

   Public Interface IProductRevenueDistribution
      Inherits IBusinessObject

      Property ProductId() As Long
      Property EffectiveBeginDate() As Date
      Property RevenueAccount() As String
      Property LinkedProductId() As Long
      Property EffectiveEndDate() As Date


      Property DistributionMethodCode() As ICode
         Property DistributionMethodCodeString As String

         Property DeferredAccount() As String
      Property DistributionPct() As Decimal
      Property Priority() As Int32
      Property MinimumAmount() As Decimal
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long

      ReadOnly Property Product() As IProduct
      ReadOnly Property OrdersForAccount() As OrderInfo.IOrderDetails
      ReadOnly Property IsAccountPairAlreadyExist() As Boolean
      Property PreventRecursion() As Boolean

      ReadOnly Property DeferredAccountInfo() As GeneralLedgerInfo.IGLAccountMasters
      ReadOnly Property RevenueAccountInfo() As GeneralLedgerInfo.IGLAccountMasters
      ReadOnly Property DeferredAccountDescription() As String
      ReadOnly Property RevenueAccountDescription() As String
      ReadOnly Property LinkedProduct() As IProduct


      ''' <summary>
      ''' The changed column name and the old and new values are passed as String and Object, so the
      ''' compiler checks neither the name nor the value types.
      ''' </summary>
      Function UpdateMatchingDistributionRecords(ByVal ChangedColumn As String, ByVal OldValue As Object, ByVal NewValue As Object) As Boolean
   End Interface

End Namespace
