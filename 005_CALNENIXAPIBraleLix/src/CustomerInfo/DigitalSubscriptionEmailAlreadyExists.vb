' Raises or clears a critical issue when more than one email address is marked for digital
' subscription fulfillment. It works on the business object's own ValidationIssues, keyed by the
' object's Guid and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.BraleLix.CustomerInfo

Namespace CustomerInfo

   <Serializable()> _
   Public Class DigitalSubscriptionEmailAlreadyExists
      Inherits IssueBase


      Public Sub New(BusinessObject As IBusinessObject)
         ' Only the business object goes to the base; the severity, response flag, caption and
         ' fixed message are then set as properties.
         MyBase.New(BusinessObject)
         Severity = IssueSeverityEnum.Critical
         ResponseRequired = False
         Caption = "Duplicate Digital Subscription Email Issue"
         Message = "Multiple email addresses have been selected for digital subscription fulfillment. Only one email can be selected for digital subscription."
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DigitalSubscriptionEmailAlreadyExists).FullName)

      End Function

      ''' <summary>
      ''' The caller decides what counts as more than one selected email; this method only acts on
      ''' the flag it receives.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New DigitalSubscriptionEmailAlreadyExists(BusinessObject))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub

   End Class

End Namespace
