' Error-level issue saying that organization id and organization unit id are required for
' subgroups and committees. Assert adds a new instance to the business object's ValidationIssues
' when the expression holds. When it does not hold, Assert removes the entry whose key GetKey
' forms from the object Guid and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo


<Serializable()>
Public Class OrgInfoRequiredForSubGroupsAndCommittees
    Inherits IssueBase

    Public Sub New(ByRef BusinessObject As IBusinessObject)

        MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Organization Id and Organization Unit Id are required for Subgroups/Committees.")
    End Sub
    Public Shared Overloads Function GetKey(ByRef BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(OrgInfoRequiredForSubGroupsAndCommittees).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByRef BusinessObject As IBusinessObject)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New OrgInfoRequiredForSubGroupsAndCommittees(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub
End Class
End Namespace
