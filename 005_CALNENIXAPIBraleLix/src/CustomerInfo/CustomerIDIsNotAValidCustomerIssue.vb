' Issue for a master and sub customer id pair that does not identify a valid customer. Assert adds
' one built from the ids to the supplied collection on true. On false it removes the entry under
' the Guid-and-type key, which ignores the ids.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo


<Serializable()>
Partial Public Class CustomerIDIsNotAValidCustomerIssue
    Inherits IssueBase

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CustomerIDIsNotAValidCustomerIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As IBusinessObject, ByVal MasterCustomerID As String, ByVal SubCustomerID As Integer)

        If Expression Then
            IssuesCollection.Add(New CustomerIDIsNotAValidCustomerIssue(BusinessObject, MasterCustomerID, SubCustomerID))
        Else
            IssuesCollection.Remove(GetKey(BusinessObject))
        End If

    End Sub

End Class
End Namespace
