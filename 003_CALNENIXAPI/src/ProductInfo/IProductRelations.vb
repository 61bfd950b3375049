' Declares the typed collection of IProductRelation items. Fill's ProductId, RelatedProductId,
' RelationTypeCode and StartDate parameters mirror item properties, with the code passed as a
' String.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductRelations
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductRelation

      Function CreateNew() As IProductRelation
      Function AddNew() As IProductRelation
      Function Add(ByVal Item As IProductRelation) As Integer
      Sub Remove(ByVal Item As IProductRelation)
      Sub Fill(ByVal ProductId As Long, ByVal RelatedProductId As Long, ByVal RelationTypeCode As String, ByVal StartDate As Date)

   End Interface

End Namespace
