' Raises or clears a Warning issue for a customer address detail in an issues collection the
' caller passes in. Assert adds a new issue when the condition holds. Otherwise it removes the
' issue by the key GetKey builds from the object's Guid and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo
  <Serializable()> _
  Public Class AddressToBeDeletedIsInUseByOtherCustomersIssue
    Inherits IssueBase

    Public Overloads Shared Function GetKey(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
      ' Produces the object's Guid, a colon, this type's full name and a trailing colon; Remove
      ' finds the issue by this exact string.
      Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(AddressToBeDeletedIsInUseByOtherCustomersIssue).FullName)
    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
      If Expression Then
        IssuesCollection.Add(New AddressToBeDeletedIsInUseByOtherCustomersIssue(BusinessObject))
      Else
        IssuesCollection.Remove(AddressToBeDeletedIsInUseByOtherCustomersIssue.GetKey(BusinessObject))
      End If
    End Sub

    Public Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
      ' Uses the base overload that takes the string CUS and the number 23 in place of a message
      ' text.
      MyBase.New(BusinessObject, "", IssueSeverityEnum.Warning, Nothing, False, "CUS", 23)
    End Sub

  End Class


End Namespace
