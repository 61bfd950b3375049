' Raises or clears a critical issue stating that the primary email already belongs to another
' customer. It works on the business object's own ValidationIssues under a key of the object's
' Guid and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation


Namespace CustomerInfo

   <Serializable()> _
   Public Class PrimaryEmailAlreadyExistForAnotherCustomerIssue
      Inherits IssueBase


      Public Sub New(BusinessObject As IBusinessObject)
         MyBase.New(BusinessObject, _
                    "", _
                    IssueSeverityEnum.Critical, _
                    Nothing, _
                    False, _
                    "Primary email already exists for another customer.")
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PrimaryEmailAlreadyExistForAnotherCustomerIssue).FullName)

      End Function

      ''' <summary>
      ''' SSO_EmailAlreadyExistForAnotherCustomerIssue carries the same text, but the two types have
      ''' different keys, so asserting one does not remove the other.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New PrimaryEmailAlreadyExistForAnotherCustomerIssue(BusinessObject))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub

   End Class   'PrimaryEmailAlreadyExistForAnotherCustomerIssue
End Namespace
