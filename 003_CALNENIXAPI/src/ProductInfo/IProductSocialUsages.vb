' Declares the typed collection of IProductSocialUsage records. Fill takes only a
' ProductSocialUsageId, the item's Long id property.
Imports CALNENIX.API.Core


Namespace ProductInfo

   Public Interface IProductSocialUsages
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductSocialUsage

      Function CreateNew() As IProductSocialUsage
      Function AddNew() As IProductSocialUsage
      Function Add(ByVal Item As IProductSocialUsage) As Integer
      Sub Remove(ByVal Item As IProductSocialUsage)
      Sub Fill(ByVal ProductSocialUsageId As Long)

   End Interface

End Namespace
