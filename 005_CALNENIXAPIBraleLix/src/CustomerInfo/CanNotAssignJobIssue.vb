' Error-level validation issue stating that both a job and an event are needed for an assignment.
' Assert writes straight to the business object's own ValidationIssues. It adds a new issue when
' the condition holds and removes the one stored under GetKey's key when it does not.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo


<Serializable()>
Public Class CanNotAssignJobIssue
    Inherits IssueBase

    Sub New(ByVal BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Job and  Event both are required for Assignment.")
    End Sub

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CanNotAssignJobIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

        If Expression Then

            BusinessObject.ValidationIssues.Add(New CanNotAssignJobIssue(BusinessObject))

        Else

            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))

        End If

    End Sub

End Class
End Namespace
