' Adds or clears an error issue on an address detail stating that the directory flag cannot be
' turned on, according to the caller's condition.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo


    <Serializable()>
    Public Class DirectoryFlagCannotBeTurnedOnIssue
        Inherits IssueBase
        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            ' The message comes from subsystem "CUS", number 83, not from literal text.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "CUS", 83)
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(DirectoryFlagCannotBeTurnedOnIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            If Expression Then
                IssuesCollection.Add(New DirectoryFlagCannotBeTurnedOnIssue(BusinessObject))
            Else
                ' Only the entry whose key matches this object's Guid and type name is removed;
                ' other issues stay.
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
