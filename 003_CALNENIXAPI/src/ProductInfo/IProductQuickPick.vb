' Declares one quick-pick entry tying a product to an organization, organization unit and user,
' with fund-raising and public flags, an expiration date and read-only audit stamps. UserId is
' offered both as an ICode and as UserIdString.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductQuickPick
      Inherits IBusinessObject

      Property OrganizationId() As String
      Property OrganizationUnitId() As String
      Property ProductId() As Long
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      Property FundRaisingFlag() As Boolean
      Property PublicFlag() As Boolean
      Property ExpirationDate() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long
      ReadOnly Property Product() As IProduct
      Property UserId As ICode
      Property UserIdString() As String
      ReadOnly Property ProductDescription As String

      ReadOnly Property PublicProductsExists() As Boolean
   End Interface

End Namespace
