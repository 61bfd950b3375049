' Error-level issue that blocks setting the committee enforce flag while members per position
' exceed the committee structure rule. It passes True as the fifth base-constructor argument,
' where most other issues here pass False. Assert adds it to the object's ValidationIssues when
' the condition is true and removes it by GetKey's key otherwise.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo


<Serializable()>
Public Class CannotChangeCommitteeEnforceFlag
    Inherits IssueBase

    Public Sub New(ByRef BusinessObject As IBusinessObject)

        MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, True, "The number of current Committee Members per Position exceeds the number defined by the Commitee Structure rule.  The flag should not be able to be set to 'Y' until the committee members confirm to the Committee Structure Rules.")
    End Sub
    Public Shared Overloads Function GetKey(ByRef BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotChangeCommitteeEnforceFlag).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByRef BusinessObject As IBusinessObject)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New CannotChangeCommitteeEnforceFlag(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub
End Class
End Namespace
