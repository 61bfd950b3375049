' Severity-None issue about delinking an address, carrying the caller's message text. Assert adds
' a fresh instance to the object's ValidationIssues on true. On false it removes by GetKey, whose
' key holds only the object Guid and type name, never the message.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
namespace CustomerInfo
<Serializable()>
Public Class DelinkAddressIssue
    Inherits IssueBase

    Sub New(ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.None, Nothing, False, strMessage)
    end sub

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DelinkAddressIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal strMessage As String)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New DelinkAddressIssue(BusinessObject, strMessage))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class
End Namespace
