' Adds or clears an error issue for a customer relationship that points back at the same customer.
' The caller computes the condition, and Assert only adds or removes.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    ''' <summary>
    ''' A customer cannot have relationship with himself
    ''' </summary>
    <Serializable()>
    Public Class CustomerCannotHaveRelationshipWithSelfIssue
        Inherits IssueBase
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
            ' The message is taken from subsystem "CUS", number 39, rather than passed as text.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "CUS", 39)
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship) As String
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(CustomerCannotHaveRelationshipWithSelfIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
            If Expression Then
                IssuesCollection.Add(New CustomerCannotHaveRelationshipWithSelfIssue(BusinessObject))
            Else
                ' Removal finds the entry by Guid and full type name alone, so the business object
                ' passed must be the same one used when the issue was added.
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
