' Keeps a "communication record already exists" issue in step with a condition. Assert adds a new
' issue to the given collection when the condition holds, and removes the entry under GetKey when
' it does not.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo
   <Serializable()> _
   Partial Public Class CommunicationRecordAlreadyExistsIssue
      Inherits IssueBase


      ''' <summary>
      ''' The same record Guid and the same type always give the same key, and the false branch of
      ''' Assert removes by that key.
      ''' </summary>
      Public Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerCommunication) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CommunicationRecordAlreadyExistsIssue).FullName)

      End Function

      Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, BusinessObject As CALNENIX.API.CustomerInfo.ICustomerCommunication)
         If Expression = True Then
            ' True branch
            IssuesCollection.Add(New CommunicationRecordAlreadyExistsIssue(BusinessObject))
         Else
            ' False branch
            IssuesCollection.Remove(GetKey(BusinessObject))
         End If


      End Sub

   End Class

End Namespace
