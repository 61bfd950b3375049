' Defines a customer social score record, which holds a decimal score classified by a type code
' and a subcode, with comments and a description. It comes with a collection that Fill loads by a
' string score id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSocialScore
      Inherits IBusinessObject
      Property CustomerSocialScoreId() As String
      Property MasterCustomerId() As String
      ''' <summary>
      ''' SubCustomerId is a String here, while most customer interfaces in this namespace use
      ''' Integer, so values must be converted when they are matched across those interfaces.
      ''' </summary>
      Property SubCustomerId() As String
      Property SocialScoreTypeCode() As ICode
      Property SocialScoreTypeCodeString() As String
      Property SocialScoreTypeSubcode() As ICode
      Property SocialScoreTypeSubcodeString() As String
      Property SocialScore() As Decimal
      Property Comments() As String
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ''' <summary>
      ''' ConcurrencyId is also a String here, unlike the Long used by the sibling records.
      ''' </summary>
      ReadOnly Property ConcurrencyId() As String
      Property Description() As String
      ReadOnly Property EmployerMasterCustomerId() As String
      ReadOnly Property EmployerSubCustomerId() As Integer
   End Interface

   Public Interface ICustomerSocialScores
      Inherits IBusinessObjectCollection
      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSocialScore

      Function CreateNew() As ICustomerSocialScore
      Function AddNew() As ICustomerSocialScore
      Function Add(ByVal Item As ICustomerSocialScore) As Integer
      Sub Remove(ByVal Item As ICustomerSocialScore)

      Sub Fill(ByVal CustomerSocialScoreId As String)
   End Interface
End Namespace
