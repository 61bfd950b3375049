' Issue recording that an employee/employer relationship could not be created, built with severity
' None rather than Error. Assert adds it to the business object's ValidationIssues when the
' expression is true. Otherwise it removes the entry whose key GetKey forms from the object Guid
' and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo


<Serializable()>
Public Class CreateCorporateRelationshipIssue
    Inherits IssueBase

    Sub New(ByVal BusinessObject As IBusinessObject)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.None, Nothing, False, "Could not create Employee\Employer relationship.")
    End Sub

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CreateCorporateRelationshipIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New CreateCorporateRelationshipIssue(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class
End Namespace
