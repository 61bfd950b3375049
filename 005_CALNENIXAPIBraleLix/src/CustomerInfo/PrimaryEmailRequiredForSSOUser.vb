' Raises or clears a critical issue requiring a primary email on an SSO user account, working on
' the business object's own ValidationIssues.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.BraleLix.CustomerInfo

Namespace CustomerInfo

   <Serializable()> _
   Public Class PrimaryEmailRequiredForSSOUser
      Inherits IssueBase


      Public Sub New(BusinessObject As IBusinessObject)
         ' The base gets only the business object; the severity, response flag, caption and
         ' message are set afterwards as properties.
         MyBase.New(BusinessObject)
         Severity = IssueSeverityEnum.Critical
         ResponseRequired = False
         Caption = "Primary Email Issue"
         Message = "A primary email is required for an SSO user account."
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PrimaryEmailRequiredForSSOUser).FullName)

      End Function

      ''' <summary>
      ''' The caller evaluates the email condition; this method only applies the result.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New PrimaryEmailRequiredForSSOUser(BusinessObject))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub

   End Class

End Namespace
