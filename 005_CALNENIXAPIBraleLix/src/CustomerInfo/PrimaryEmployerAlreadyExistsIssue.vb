' Raises a warning-level validation issue on a customer relationship when primary employment
' already exists, offering three ways to resolve it. Assert adds the issue to the business
' object's ValidationIssues when its condition is true and otherwise removes it by the key from
' GetKey. That key is built from the object's Guid and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core.ValidationIssues


Namespace CustomerInfo
   <Serializable()> _
   <ValidationIssue(Name:="PrimaryEmployerAlreadyExistsIssue", Caption:="Duplicate Customer Issue", Message:="Primary Employment already exists for the customer. Do you want the customer to mark the existing record as the Primary Employment Record? ", Subsystem:="CUS")>
   <ValidationIssueOption(StandardResponseEnum.Yes, "Make this primary and end existing primary employment record.")>
   <ValidationIssueOption(CType(6, StandardResponseEnum), "Make this primary employment record.")>
   <ValidationIssueOption(StandardResponseEnum.No, "Make this non-primary .")>
   Public Class PrimaryEmployerAlreadyExistsIssue
      Inherits IssueBase

      ''' <summary>
      ''' Holds each response only while it is built and added, so after the constructor it refers
      ''' to the No response.
      ''' </summary>
      Dim oResponse As IssueResponse

      Public Sub New(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
         MyBase.New(BusinessObject)
         Severity = IssueSeverityEnum.Warning
         ' A warning that still requires the user to pick one of the three responses below.
         ResponseRequired = True
         Caption = "Primary Employer Already Exists"
         Message = "Primary employment already exists. What do you want to do ?"
         ' The middle choice's code 6 has no name in StandardResponseEnum. Whatever handles the chosen
         ' response has to use the same value.
         oResponse = New IssueResponse(StandardResponseEnum.Yes, Nothing, "Make this primary and end existing primary employment record ?")
         Responses.Add(oResponse)
         ' Only the first response, Yes, becomes the default.
         Responses.DefaultResponse = oResponse

         oResponse = New IssueResponse(CType(6, StandardResponseEnum), Nothing, "Make this primary employment record ?")
         Responses.Add(oResponse)


         oResponse = New IssueResponse(StandardResponseEnum.No, Nothing, "Make this non-primary ?")
         Responses.Add(oResponse)

      End Sub

      Public Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship) As String
         ' Yields "Guid:FullName:" with a trailing colon, so any key compared against it must
         ' match that format exactly.
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PrimaryEmployerAlreadyExistsIssue).FullName)
      End Function

      Public Shared Sub Assert(Expression As Boolean, BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
         With BusinessObject.ValidationIssues
            If Expression Then
               .Add(New PrimaryEmployerAlreadyExistsIssue(BusinessObject))
            Else
               ' Removing by key clears the issue once the condition no longer holds.
               .Remove(GetKey(BusinessObject))
            End If
         End With
      End Sub

   End Class   ' PrimaryEmployerAlreadyExistsIssue

End Namespace
