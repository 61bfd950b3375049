' Defines a volunteer interest held by a customer, classified by an interest category code and
' subcode with comments, together with a collection of such interests.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerVolunteerInterest
      Inherits IBusinessObject

      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer

      Property InterestCategoryCode() As ICode
      Property InterestCategoryCodeString() As String
      Property InterestCategorySubcode() As ICode
      Property InterestCategorySubcodeString() As String

      Property Comments() As String
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long

   End Interface


   Public Interface ICustomerVolunteerInterests
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerVolunteerInterest

      Function CreateNew() As ICustomerVolunteerInterest
      Function AddNew() As ICustomerVolunteerInterest
      Function Add(ByVal Item As ICustomerVolunteerInterest) As Integer
      Sub Remove(ByVal Item As ICustomerVolunteerInterest)

      ''' <summary>
      ''' Fill takes the customer pair plus both category levels as strings. Because the subcode is
      ''' a parameter as well, a lookup is narrower than one by category code alone.
      ''' </summary>
      Sub Fill(MasterCustomerId As String,
               SubCustomerId As Integer,
               InterestCategoryCode As String,
               InterestCategorySubcode As String)
   End Interface

End Namespace
