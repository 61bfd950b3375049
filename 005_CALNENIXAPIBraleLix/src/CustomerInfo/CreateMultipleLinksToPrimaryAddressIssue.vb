' Keeps a "multiple links to primary address" yes/no issue for a customer address detail in step
' with a condition. It adds the issue to the caller's collection when the condition is true and
' removes the address's keyed entry when it is false.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation


Namespace CustomerInfo

   <Serializable()> _
   Partial Public Class CreateMultipleLinksToPrimaryAddressIssue
      Inherits CustomerYesNoIssueBase


      Public Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CreateMultipleLinksToPrimaryAddressIssue).FullName)

      End Function

      ''' <summary>
      ''' The company master ID, sub ID and label go only to the issue's constructor; removal uses
      ''' the address's Guid-based key alone.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail, ByVal CompanyMasterCustomerID As String, ByVal CompanySubCustomerID As Integer, ByVal CompanyLabelName As String)
         If Expression = True Then
            ' True branch
            IssuesCollection.Add(New CreateMultipleLinksToPrimaryAddressIssue(BusinessObject, CompanyMasterCustomerID, CompanySubCustomerID, CompanyLabelName))
         Else
            ' False branch
            IssuesCollection.Remove(GetKey(BusinessObject))
         End If


      End Sub

   End Class   'CreateMultipleLinksToPrimaryAddressIssue
End Namespace
