' Error-level validation issue for a customer address whose edits are refused. A shared Assert
' adds it to the supplied issues collection when the condition is true and removes it when the
' condition is false.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.CustomerInfo

Namespace CustomerInfo

<Serializable()>
Public Class AddressEditsNotAllowedIssue
    Inherits IssueBase

    Sub New(ByVal BusinessObject As ICustomerAddress)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Edits on address not allowed")
    End Sub

    ''' <summary>
    ''' The key is the address Guid plus this type's full name with an empty trailing part. Assert
    ''' removes the issue by this same key.
    ''' </summary>
    Public Shared Shadows Function GetKey(ByVal BusinessObject As ICustomerAddress) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(AddressEditsNotAllowedIssue).FullName)
    End Function

    Public Shared Shadows Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As ICustomerAddress)

        If Expression Then
            IssuesCollection.Add(New AddressEditsNotAllowedIssue(BusinessObject))
        Else
            IssuesCollection.Remove(GetKey(BusinessObject))
        End If

    End Sub

End Class

End Namespace
