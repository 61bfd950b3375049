' Issue raised when the given master and sub customer ids do not name a valid company. Assert
' passes both ids to the constructor when the expression is true. When it is false, Assert removes
' by a key of only the object Guid and type name, so the ids play no part in removal.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo


<Serializable()>
Partial Public Class CustomerIDIsNotAValidCompanyIssue
    Inherits IssueBase

    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CustomerIDIsNotAValidCompanyIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As IBusinessObject, ByVal CompanyMasterCustomerID As String, ByVal CompanySubCustomerID As Integer)

        If Expression Then
            IssuesCollection.Add(New CustomerIDIsNotAValidCompanyIssue(BusinessObject, CompanyMasterCustomerID, CompanySubCustomerID))
        Else
            IssuesCollection.Remove(GetKey(BusinessObject))
        End If

    End Sub

End Class
End Namespace
