' Adds or clears an error issue blocking deletion of an address detail that still has orders, as
' decided by the caller.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo


    <Serializable()>
    Public Class OrdersExistForAddressToBeDeletedIssue
        Inherits IssueBase
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            ' The text comes from subsystem "CUS", number 71.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "CUS", 71)
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(OrdersExistForAddressToBeDeletedIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            If Expression Then
                ' The collection passed in receives the issue and must not be Nothing. It need not
                ' be the address detail's own ValidationIssues.
                IssuesCollection.Add(New OrdersExistForAddressToBeDeletedIssue(BusinessObject))
            Else
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
