' Adds or clears an information-level issue on an address detail, with the caller supplying the
' message text on every call.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Public Class HasAddressAsShipToIssue
        Inherits IssueBase
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail, ByVal strMessage As String)
            ' Information severity and True for the fifth argument, unlike the error-level issues
            ' in this namespace.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Information, Nothing, True, strMessage)
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(HasAddressAsShipToIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail, ByVal strMessage As String)
            If Expression Then
                ' Writes to the address detail's own ValidationIssues, since no separate
                ' collection is passed to this Assert.
                BusinessObject.ValidationIssues.Add(New HasAddressAsShipToIssue(BusinessObject, strMessage))
            Else
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
