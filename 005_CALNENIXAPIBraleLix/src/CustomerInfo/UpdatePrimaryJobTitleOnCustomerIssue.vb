' Declares a Yes/No question issue that asks whether all work addresses should take a customer's
' new primary job title. Its options, caption and message are set in attributes. Assert adds a new
' issue, carrying the caller's message, to the object's ValidationIssues when the condition holds.
' Otherwise it removes the issue by the key made of the object's Guid and this type's full name.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues

Namespace CustomerInfo
    <Serializable(), _
    ValidationIssueOption(StandardResponseEnum.No, "No"), _
    ValidationIssue(Name:="UpdatePrimaryJobTitleOnCustomerIssue", Caption:="Update Job Title", Message:="When customer changes the Primary Job Title, do you want to update all work addresses with the new title?", Subsystem:="CUS"), _
    ValidationIssueOption(StandardResponseEnum.Yes, "Yes")> _
  Partial Public Class UpdatePrimaryJobTitleOnCustomerIssue
    Inherits CustomerYesNoIssueBase

    Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
      ' The key joins the object's Guid and this type's full name with colons, and Remove looks
      ' the issue up by it.
      Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(UpdatePrimaryJobTitleOnCustomerIssue).FullName)
    End Function

    ''' <summary>
    ''' Expects a non-Nothing object, because both branches go straight to its ValidationIssues.
    ''' </summary>
    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)

      If Expression Then
        BusinessObject.ValidationIssues.Add(New UpdatePrimaryJobTitleOnCustomerIssue(BusinessObject, strMessage))
      Else
        BusinessObject.ValidationIssues.Remove(UpdatePrimaryJobTitleOnCustomerIssue.GetKey(BusinessObject))
      End If

    End Sub

  End Class

End Namespace
