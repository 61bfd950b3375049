' Raises or clears a critical issue that blocks deleting a system customer activity. Its text is
' identified by subsystem "CUS" and a message number passed to the base type rather than by a
' literal string. Assert adds the issue to, or removes it from, the caller's collection by the
' activity's Guid-based key.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.Interfaces
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo
   <Serializable()> _
   Public Class DeleteOfSystemActivityNotAllowedIssue
      Inherits IssueBase


      Public Sub New(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerActivity)
         ' The DirectCast to IBusinessObject selects the base overload that takes a business
         ' object; the last two arguments are the subsystem and the message number.
         MyBase.New(DirectCast(BusinessObject, IBusinessObject), "", IssueSeverityEnum.Critical, Nothing, False, "CUS", 90)

      End Sub

      ''' <summary>
      ''' One key per activity Guid and issue type, e.g.
      ''' "{guid}:CALNENIX.API.BraleLix.CustomerInfo.DeleteOfSystemActivityNotAllowedIssue:".
      ''' </summary>
      Public Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerActivity) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DeleteOfSystemActivityNotAllowedIssue).FullName)

      End Function

      Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, BusinessObject As CALNENIX.API.CustomerInfo.ICustomerActivity)
         If Expression = True Then
            ' True branch
            IssuesCollection.Add(New DeleteOfSystemActivityNotAllowedIssue(BusinessObject))
         Else
            ' False branch
            IssuesCollection.Remove(GetKey(BusinessObject))
         End If


      End Sub


   End Class
End Namespace
