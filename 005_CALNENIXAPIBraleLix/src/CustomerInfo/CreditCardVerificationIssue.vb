' Error-level issue for a customer credit card whose verification failed; its message is the
' failure text passed in, not a fixed string. Assert adds a new issue to the supplied collection
' when the expression is true. When it is false, Assert removes the one keyed by card Guid and
' type name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.CustomerInfo

Namespace CustomerInfo

<Serializable()>
Public Class CreditCardVerificationIssue
    Inherits IssueBase

    Sub New(ByVal BusinessObject As ICustomerCreditCard, ByVal CreditCardVerificationErrorMessage As String)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, CreditCardVerificationErrorMessage)
    End Sub

    Public Shared Shadows Function GetKey(ByVal BusinessObject As ICustomerCreditCard) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CreditCardVerificationIssue).FullName)
    End Function

    ''' <summary>
    ''' The message argument is used only when adding; removal ignores it.
    ''' </summary>
    Public Shared Shadows Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As ICustomerCreditCard, ByVal CreditCardVerificationErrorMessage As String)

        If Expression Then
            IssuesCollection.Add(New CreditCardVerificationIssue(BusinessObject, CreditCardVerificationErrorMessage))
        Else
            IssuesCollection.Remove(GetKey(BusinessObject))
        End If

    End Sub

End Class

End Namespace
