' Declares a link between a product and a customer, identified by MasterCustomerId and
' SubCustomerId. Its relation, status, grade, category and abstract version codes come in ICode
' and String pairs. It also carries StartTimeOffset and Duration as Int32, abstract submission and
' author ids, presenting details and a web flag. Read-only navigation leads to the ICustomer and
' IProduct.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx


Namespace ProductInfo

   Public Interface IProductRelatedCustomer
      Inherits IBusinessObject

      Property ProductId() As Long
      Property MasterCustomerId() As String
      Property SubCustomerId() As Int32
      Property CusrelationCode() As ICode
         Property CusrelationCodeString As String


         Property RelationStatusCode() As ICode
         Property RelationStatusCodeString As String

         Property GradeCode() As ICode
         Property GradeCodeString As String

         Property Evaluation() As String
      Property StartTimeOffset() As Int32
      Property Duration() As Int32
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long


      Property AbstractVersionCode() As ICode
         Property AbstractVersionCodeString As String

         ReadOnly Property IsCusRelationCodeValid() As Boolean
      ReadOnly Property Customer() As CustomerInfo.ICustomer
      ReadOnly Property Product() As IProduct
      ReadOnly Property LabelName() As String
      Property Subsystem() As String
      Property AbstractSubmissionId() As Long
      Property AbstractSubmissionAuthorId() As Long
      Property PresentingAuthorFlag() As Boolean
      Property PresentingTitle() As String
      Property AbstractId() As Long

      Property WebEnabled() As Boolean

      Property CusRelationCategoryCode() As ICode
         Property CusRelationCategoryCodeString As String

         ''' <summary>
         ''' SetFieldsReadOnly is a Function returning Boolean, unlike the SetPropertiesToReadOnly
         ''' Subs on the pricing and rate code lists.
         ''' </summary>
         Function SetFieldsReadOnly() As Boolean
   End Interface

End Namespace
