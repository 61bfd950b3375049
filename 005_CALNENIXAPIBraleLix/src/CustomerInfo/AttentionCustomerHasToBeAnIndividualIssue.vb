' Adds or clears an error issue saying the attention customer on an address detail must be an
' individual, with Assert deciding from the caller's Boolean.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Public Class AttentionCustomerHasToBeAnIndividualIssue
        Inherits IssueBase
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            ' The message is given as literal text rather than as a subsystem and number.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Attention Customer on the Address has to be an Individual")
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
            ' The key ends in a colon with nothing after it, so it varies only by the object's
            ' Guid.
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(AttentionCustomerHasToBeAnIndividualIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            If Expression Then
                IssuesCollection.Add(New AttentionCustomerHasToBeAnIndividualIssue(BusinessObject))
            Else
                ' Removal passes only this string, so GetKey alone decides which entry is dropped.
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
