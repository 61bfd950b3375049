' Severity-None issue for an invalid address that takes its message from the caller. Assert adds a
' new instance to the business object's ValidationIssues when the expression is true. Otherwise it
' removes by a key of the object Guid and type name, so the message does not affect removal.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
namespace CustomerInfo
<Serializable()>
Public Class InvalidAddress
    Inherits IssueBase

    Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.None, Nothing, False, strMessage)
    end sub

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidAddress).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New InvalidAddress(BusinessObject, strMessage))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class
End Namespace
