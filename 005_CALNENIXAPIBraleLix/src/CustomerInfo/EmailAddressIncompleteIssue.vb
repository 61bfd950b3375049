' Error-level issue whose message embeds the given address, so an input of "abc@" becomes "Email
' Address abc@ is incomplete". Assert adds it to the supplied collection when the expression is
' true. When it is false, Assert removes by the Guid-and-type key, which does not include the
' address.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

<Serializable()>
Public Class EmailAddressIncompleteIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal eMailAddress As String)
        MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Email Address " & eMailAddress & " is incomplete")
    End Sub
    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(EmailAddressIncompleteIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As IBusinessObject, ByVal eMailAddress As String)
        If Expression Then
            IssuesCollection.Add(New EmailAddressIncompleteIssue(BusinessObject, eMailAddress))
        Else
            IssuesCollection.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class
End Namespace
