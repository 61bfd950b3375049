' Declares a dated relation from one product to another. It holds the four values that
' IProductRelations.Fill takes, plus an expiration date and attached text. Besides read-only
' Is...Valid checks, it exposes the writable IsRelatedProductValidated and
' SkipRelatedProductValidation flags and the parent and related IProduct objects.
' AddRelatedProductText takes the text as a String and returns an IProductText.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx

Namespace ProductInfo

   Public Interface IProductRelation
      Inherits IBusinessObject

      Property ProductId() As Long
      Property RelatedProductId() As Long

      Property RelationTypeCode() As ICode
         Property RelationTypeCodeString As String

         Property StartDate() As Date
      Property ExpirationDate() As Date
      Property TextId() As Long

      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long


      ReadOnly Property Product() As IProduct
      ReadOnly Property ProductChooserView() As IProductChooserView
      ReadOnly Property Parent() As IProduct
      Property SkipRelatedProductValidation() As Boolean

      ReadOnly Property IsRelatedProductValid() As Boolean
      Property IsRelatedProductValidated() As Boolean
      ReadOnly Property IsStartDateValid() As Boolean
      Property ProductCode() As String
      Property ParentProduct() As String
      Property Description() As String
      ReadOnly Property IsEndDateValid() As Boolean
      ReadOnly Property IsRelationTypeValid() As Boolean
      ReadOnly Property TextDefinition() As IProductTextList
      ReadOnly Property IsActive() As Boolean

      Function AddRelatedProductText(ByVal RelatedText As String) As IProductText

   End Interface

End Namespace
