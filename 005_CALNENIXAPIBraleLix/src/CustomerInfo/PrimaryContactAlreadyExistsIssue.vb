' Yes/no issue raised when a primary contact already exists. It offers to make the new contact
' primary while either ending or keeping the previous relationship. Assert adds or removes it on
' the business object's own ValidationIssues.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

   <Serializable()> _
   Public Class PrimaryContactAlreadyExistsIssue
      Inherits CustomerYesNoIssueBase

      Dim oResponse As IssueResponse

      Public Sub New(BusinessObject As IBusinessObject)
         MyBase.New(BusinessObject, "", Nothing)
         Caption = "Primary Contact Exists"
         Message = "Primary contact already exists. Do you want to:"

         Me.Responses.Add(New IssueResponse(StandardResponseEnum.Yes, Nothing, "Make this contact the primary contact and end the previous contact relationship"))

         ' Whatever sits at index 0 of Responses becomes the default, replacing the Yes default
         ' the base constructor chose. This runs after the Yes response is added and before No.
         Me.Responses.DefaultResponse = Me.Responses(0)

         Me.Responses.Add(New IssueResponse(StandardResponseEnum.No, Nothing, "Make this contact the primary contact but do not end the previous contact relationship"))
      End Sub

      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PrimaryContactAlreadyExistsIssue).FullName)
      End Function

      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New PrimaryContactAlreadyExistsIssue(BusinessObject))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub
   End Class

End Namespace
