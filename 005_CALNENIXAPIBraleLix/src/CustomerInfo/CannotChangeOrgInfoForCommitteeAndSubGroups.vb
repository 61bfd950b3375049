' Warning-level issue saying that organization id and organization unit id cannot change for
' subgroups and committees; it is the only issue in this group built with Warning severity. Assert
' adds a new instance to the object's ValidationIssues when the condition holds. Otherwise it
' removes the one stored under the Guid-and-type key.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo


<Serializable()>
Public Class CannotChangeOrgInfoForCommitteeAndSubGroups
    Inherits IssueBase

    Public Sub New(ByRef BusinessObject As IBusinessObject)

        MyBase.New(BusinessObject, "", IssueSeverityEnum.Warning, Nothing, False, "Organization Id and Organization Unit Id canot be changed for Subgroups/Committees.")
    End Sub
    Public Shared Overloads Function GetKey(ByRef BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotChangeOrgInfoForCommitteeAndSubGroups).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByRef BusinessObject As IBusinessObject)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New CannotChangeOrgInfoForCommitteeAndSubGroups(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub
End Class
End Namespace
