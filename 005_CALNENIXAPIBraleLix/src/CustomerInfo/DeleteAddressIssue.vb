' Severity-None issue about deleting an address, whose message is whatever text the caller passes.
' Assert adds a new one to the object's ValidationIssues when the expression is true. When it is
' false, Assert removes by a Guid-and-type key, so the message plays no part in the key.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
namespace CustomerInfo
<Serializable()>
Public Class DeleteAddressIssue
    Inherits IssueBase

    Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.None, Nothing, False, strMessage)
    end sub

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DeleteAddressIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New DeleteAddressIssue(BusinessObject, strMessage))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class
End Namespace
