' Issue derived from CustomerYesNoIssueBase and raised against a customer. Assert adds a new
' instance built from the customer to the supplied collection when the expression is true. When it
' is false, Assert removes the one keyed by customer Guid and this type's full name.
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

<Serializable()>
Partial Public Class UpdateSubCustomerStatusToReflectMasterCustomerStatusIssue
    Inherits CustomerYesNoIssueBase

    Public Shared Shadows Function GetKey(ByVal Customer As ICustomer) As String
        Return String.Format("{0}:{1}:", Customer.Guid, GetType(UpdateSubCustomerStatusToReflectMasterCustomerStatusIssue).FullName)
    End Function
    Public Shared Shadows Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal Customer As ICustomer)

        If Expression Then

            IssuesCollection.Add(New UpdateSubCustomerStatusToReflectMasterCustomerStatusIssue(Customer))

        Else

            IssuesCollection.Remove(GetKey(Customer))

        End If

    End Sub

End Class

End Namespace
