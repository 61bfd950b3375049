' Adds or clears an issue on a customer whose ID already belongs to another customer, keyed by the
' customer's Guid.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Partial Public Class CustomerIDIsAlreadyAssignedToAnotherCustomerIssue
        Inherits IssueBase

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomer) As String
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(CustomerIDIsAlreadyAssignedToAnotherCustomerIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomer)
            If Expression Then
                ' A new instance is created on each true call, and the collection receives it
                ' without any lookup here.
                IssuesCollection.Add(New CustomerIDIsAlreadyAssignedToAnotherCustomerIssue(BusinessObject))
            Else
                ' The key is the customer's Guid, the full type name and a trailing colon.
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
