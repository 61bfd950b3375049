' Declares a Yes/No question issue that asks whether all work addresses should take a customer's
' new job title. Its name, caption, message, subsystem and options are set in attributes. Assert
' adds a new issue, built from the object and the caller's message, when the condition holds.
' Otherwise it removes the issue by the key GetKey forms from the object's Guid and this type's
' full name.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues

Namespace CustomerInfo


  <Serializable(), _
  ValidationIssueOption(StandardResponseEnum.Yes, "Yes"), _
  ValidationIssueOption(StandardResponseEnum.No, "No"), _
  ValidationIssue(Name:="UpdateJobTitleOnAddressesIssue", Caption:="Update Job Title", Message:="When customer changes the Job Title, do you want to update all work addresses with the new title?", Subsystem:="CUS")> _
  Partial Public Class UpdateJobTitleOnAddressesIssue
    Inherits CustomerYesNoIssueBase

    Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
      Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(UpdateJobTitleOnAddressesIssue).FullName)
    End Function

    ''' <summary>
    ''' The object must not be Nothing, since both branches read its ValidationIssues directly.
    ''' </summary>
    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)

      If Expression Then
        BusinessObject.ValidationIssues.Add(New UpdateJobTitleOnAddressesIssue(BusinessObject, strMessage))
      Else
        BusinessObject.ValidationIssues.Remove(UpdateJobTitleOnAddressesIssue.GetKey(BusinessObject))
      End If

    End Sub

  End Class

End Namespace
