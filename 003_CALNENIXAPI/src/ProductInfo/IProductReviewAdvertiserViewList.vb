' Declares the typed collection of IProductReviewAdvertiserView rows. Fill takes an order number,
' a Decimal order line number and an advertising product id, matching the view's properties of
' those names.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductReviewAdvertiserViewList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductReviewAdvertiserView
      Function CreateNew() As IProductReviewAdvertiserView
      Function AddNew() As IProductReviewAdvertiserView
      Function Add(ByVal Item As IProductReviewAdvertiserView) As Integer
      Sub Remove(ByVal Item As IProductReviewAdvertiserView)
      Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal AdvertisingProductId As Long)

   End Interface

End Namespace
