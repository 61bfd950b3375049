' Declares the typed collection of IProductRelatedLink items. Fill takes ProductRelatedLinkId and
' ProductId, matching the item's Long properties of the same names.
Imports CALNENIX.API.Core

Namespace ProductInfo
    Public Interface IProductRelatedLinks
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductRelatedLink
        Function CreateNew() As IProductRelatedLink
        Function AddNew() As IProductRelatedLink
        Function Add(ByVal Item As IProductRelatedLink) As Integer
        Sub Remove(ByVal Item As IProductRelatedLink)
        Sub Fill(ByVal ProductRelatedLinkId As Long, ByVal ProductId As Long)

    End Interface
End Namespace
