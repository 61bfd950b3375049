' Asks the user, as a yes/no question, whether a communication method should become primary when
' another primary one already exists. The attributes supply the name, message text, subsystem,
' caption and the No and Yes options. The class itself therefore only builds keys and adds or
' removes the issue.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <CALNENIX.API.Core.ValidationIssues.ValidationIssue(Name:="DuplicatePrimaryCommunicationMethodSpecifiedIssue",
                                                     Message:="A primary communication method already exists. Only one primary communication method is allowed, do you want to make this primary?",
                                                     Subsystem:="CUS",
                                                     Caption:="Make Communication Method Primary")>
    <CALNENIX.API.Core.ValidationIssues.ValidationIssueOption(StandardResponseEnum.No, "No")>
    <CALNENIX.API.Core.ValidationIssues.ValidationIssueOption(StandardResponseEnum.Yes, "Yes")>
    <Serializable()>
    Partial Public Class DuplicatePrimaryCommunicationMethodSpecifiedIssue
        Inherits CALNENIX.API.Core.Validation.YesNoIssue
        Public Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerCommunication) As String
            ' The key is the Guid, the full type name and a trailing colon, so the issue is per
            ' communication record.
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(DuplicatePrimaryCommunicationMethodSpecifiedIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerCommunication)
            If Expression Then
                ' A true condition always adds a fresh issue, and a false one removes by the same
                ' key shape.
                IssuesCollection.Add(New DuplicatePrimaryCommunicationMethodSpecifiedIssue(BusinessObject))
            Else
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
