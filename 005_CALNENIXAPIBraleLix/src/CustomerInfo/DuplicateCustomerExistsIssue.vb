' Raises or clears a critical "potential duplicate customer" issue on a business object's own
' ValidationIssues. It is keyed by GetKey, which the false branch of Assert uses for removal.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

   <Serializable()> _
   Public Class DuplicateCustomerExistsIssue
      Inherits IssueBase


      Public Sub New(BusinessObject As IBusinessObject)
         MyBase.New(BusinessObject,
                    "",
                    IssueSeverityEnum.Critical,
                    Nothing,
                    False,
                    "Potential duplicate customer exists.")
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DuplicateCustomerExistsIssue).FullName)

      End Function

      ''' <summary>
      ''' Each true call builds a new issue object; the fixed message carries no details of the
      ''' matching customer.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New DuplicateCustomerExistsIssue(BusinessObject))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If


      End Sub

   End Class

End Namespace
