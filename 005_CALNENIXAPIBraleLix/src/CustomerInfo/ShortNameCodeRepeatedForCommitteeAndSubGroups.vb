' Information-level issue that asks whether to keep a short name code already used by another
' committee; it passes True as the fifth base-constructor argument. Assert adds it to the business
' object's ValidationIssues when the expression is true and removes it by GetKey's Guid-and-type
' key when it is false.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo


<Serializable()>
Public Class ShortNameCodeRepeatedForCommitteeAndSubGroups
    Inherits IssueBase

    Public Sub New(ByRef BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.Information, Nothing, True, "The short name code is being used for another committee.  Do you still want to use this code?")
    End Sub
    Public Shared Overloads Function GetKey(ByRef BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ShortNameCodeRepeatedForCommitteeAndSubGroups).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByRef BusinessObject As IBusinessObject)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New ShortNameCodeRepeatedForCommitteeAndSubGroups(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub
End Class
End Namespace
