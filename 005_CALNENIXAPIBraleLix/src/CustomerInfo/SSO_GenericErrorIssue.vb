' Two critical SSO issues on a business object's own ValidationIssues. One has fixed text saying
' the primary email already belongs to another customer; the other is generic and carries whatever
' error text the caller passes. Each has a key built from the Guid and its type, and an Assert
' that adds when true and removes when false.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.BraleLix.CustomerInfo

Namespace CustomerInfo

   <Serializable()> _
   Public Class SSO_EmailAlreadyExistForAnotherCustomerIssue
      Inherits IssueBase


      ''' <summary>
      ''' Same text as PrimaryEmailAlreadyExistForAnotherCustomerIssue but a separate type, so its
      ''' key and removal are independent of that issue.
      ''' </summary>
      Public Sub New(BusinessObject As IBusinessObject)
         MyBase.New(BusinessObject, _
                    "", _
                    IssueSeverityEnum.Critical, _
                    Nothing, _
                    False, _
                    "Primary email already exists for another customer.")
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(SSO_EmailAlreadyExistForAnotherCustomerIssue).FullName)

      End Function

      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New SSO_EmailAlreadyExistForAnotherCustomerIssue(BusinessObject))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub

   End Class


   ''' <summary>
   ''' Generic issue to convey the error messages sent by SSO
   ''' </summary>
   <Serializable()>
   Public Class SSO_GenericErrorIssue
      Inherits IssueBase


      ''' <summary>
      ''' The caller's message is stored as it is.
      ''' </summary>
      Public Sub New(BusinessObject As IBusinessObject, Message As String)
         MyBase.New(BusinessObject,
                    "",
                    IssueSeverityEnum.Critical,
                    Nothing,
                    False,
                    Message)
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(SSO_GenericErrorIssue).FullName)
      End Function

      ''' <summary>
      ''' All generic SSO errors on one object share one key, so a false call removes whichever
      ''' message was added; the message argument is used only when adding.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, Message As String)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New SSO_GenericErrorIssue(BusinessObject, Message))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub

   End Class

End Namespace
