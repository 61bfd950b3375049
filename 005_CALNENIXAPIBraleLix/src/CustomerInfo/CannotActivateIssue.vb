' Error-level issue whose message says activation needs a status of Pending, Inactive or
' Suspended. Assert toggles it on the business object's ValidationIssues: true adds a new
' instance, and false removes the entry under the Guid-and-type key from GetKey.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo
<Serializable()>
Public Class CannotActivateIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Status must be Pending, Inactive or Suspended to Activate the Volunteer.")
    End Sub

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotActivateIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

        If Expression Then
            BusinessObject.ValidationIssues.Add(New CannotActivateIssue(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If

    End Sub

End Class
End Namespace
