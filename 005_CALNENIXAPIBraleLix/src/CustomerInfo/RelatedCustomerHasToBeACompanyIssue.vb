' Adds or clears an error issue on a corporate relationship whose related customer is not a
' company; the caller evaluates the rule.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Public Class RelatedCustomerHasToBeACompanyIssue
        Inherits IssueBase
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
            ' The message is literal text, not a subsystem and number.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "For Corporate Relationship, Related Customer has to be a Company")
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship) As String
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(RelatedCustomerHasToBeACompanyIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerRelationship)
            If Expression Then
                ' Each true call builds a new issue for the relationship and adds it to the
                ' collection passed in.
                IssuesCollection.Add(New RelatedCustomerHasToBeACompanyIssue(BusinessObject))
            Else
                ' A false condition removes the entry keyed by this relationship's Guid and the
                ' full type name.
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
