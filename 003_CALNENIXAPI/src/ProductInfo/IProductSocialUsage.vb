' Declares one social usage record for a product and customer, with a social control type as an
' ICode and String pair. AddedBy is writable here while AddedOn is read-only.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx

Namespace ProductInfo

   Public Interface IProductSocialUsage
      Inherits IBusinessObject

      Property ProductSocialUsageId() As Long
      Property ProductId() As Long
      Property MasterCustomerId() As String
      Property SubCustomerId() As Int32
      Property SocialControlType() As ICode
         Property SocialControlTypeString As String

         Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
   End Interface

End Namespace
