' Error-level issue for a field whose value has an invalid length, tracked separately per field.
' The field name both keys the issue and fills the caption, so "Zip" gives the caption "Invalid
' Zip length" and a key ending in ":Zip". Assert adds the issue to the business object's
' ValidationIssues or removes it by that per-field key.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
namespace CustomerInfo
<Serializable()>
Public Class InvalidLengthIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal FieldName As String, ByVal strMessage As String)
        MyBase.New(BusinessObject, FieldName)
        Severity = IssueSeverityEnum.Error
        ResponseRequired = False
        Caption = "Invalid " + FieldName + " length"
        Message = strMessage
    End Sub
    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject, ByVal FieldName As String) As String
        Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(InvalidLengthIssue).FullName, FieldName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal FieldName As String, ByVal strMessage As String)

        If Expression Then
            BusinessObject.ValidationIssues.Add(New InvalidLengthIssue(BusinessObject, FieldName, strMessage))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject, FieldName))
        End If

    End Sub

End Class
End Namespace
