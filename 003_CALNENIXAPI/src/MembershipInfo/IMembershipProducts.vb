' Declares the indexed collection of membership products. Its Fill takes a Long product id,
' matching IMembershipProduct.ProductId, and Add returns an Integer.
Namespace MembershipInfo
Partial Public Interface IMembershipProducts
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipProduct
    Function CreateNew() As IMembershipProduct
    Function AddNew() As IMembershipProduct
    Function Add(ByVal Item As IMembershipProduct) As Integer
    Sub Remove(ByVal Item As IMembershipProduct)
    Sub Fill(ByVal ProductId As Long)


End Interface

End Namespace
