' Issue for a customer attribute that cannot be set, tracked per attribute name. GetKey appends
' the attribute name after the customer Guid and type name. So Assert calls with two different
' names add or remove under two distinct keys in the supplied collection.
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

<Serializable()>
Partial Public Class CustomerAttributeCannotBeSetIssue
    Inherits IssueBase
    Public Shared Overloads Function GetKey(ByVal BusinessObject As ICustomer, ByVal AttributeName As String) As String
        Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(CustomerAttributeCannotBeSetIssue).FullName, AttributeName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As ICustomer, ByVal AttributeName As String)

        If Expression Then
            IssuesCollection.Add(New CustomerAttributeCannotBeSetIssue(BusinessObject, AttributeName))
        Else
            IssuesCollection.Remove(GetKey(BusinessObject, AttributeName))
        End If

    End Sub

End Class
End Namespace
