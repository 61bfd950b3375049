' Adds or clears an issue on a customer for a missing good primary address, keyed by the
' customer's Guid and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Partial Public Class NoGoodPrimaryAddressFoundIssue
        Inherits IssueBase

        Public Overloads Shared Function GetKey(ByVal Customer As CALNENIX.API.CustomerInfo.ICustomer) As String
            Return String.Format("{0}:{1}:", DirectCast(Customer, IBusinessObject).Guid, GetType(NoGoodPrimaryAddressFoundIssue).FullName)
        End Function

        Public Shared Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal Customer As CALNENIX.API.CustomerInfo.ICustomer)
            If Expression Then
                ' Each true call builds a new issue from the customer; a false call removes the
                ' one matching GetKey.
                IssuesCollection.Add(New NoGoodPrimaryAddressFoundIssue(Customer))
            Else
                IssuesCollection.Remove(GetKey(Customer))
            End If
        End Sub

    End Class

End Namespace
