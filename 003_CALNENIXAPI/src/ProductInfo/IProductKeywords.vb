' Typed collection of IProductKeyword; Fill takes only a ProductKeywordId, the item's own id, and
' not the ProductId.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductKeywords
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductKeyword

    Function CreateNew() As IProductKeyword
    Function AddNew() As IProductKeyword
    Function Add(ByVal Item As IProductKeyword) As Integer

    Sub Remove(ByVal Item As IProductKeyword)

    Sub Fill(ByVal ProductKeywordId As Long)
End Interface
End Namespace
