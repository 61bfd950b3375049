' Adds an Error issue to a business object's ValidationIssues when the caller's condition holds.
' The message says the address cannot be edited because uninvoiced orders refer to it. When the
' condition does not hold, the issue is removed by a key made from the object's Guid and this
' type's full name.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Namespace CustomerInfo

  <Serializable()> _
  Public Class CannotUpdateAddressIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Address cannot be edited. Uninvoiced orders exist referring this address.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' Without an object the key still carries the type name, giving a colon, the full name and
        ' a closing colon.
        Return String.Format("{0}:{1}:", String.Empty, GetType(CannotUpdateAddressIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CannotUpdateAddressIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' For a Nothing object Assert does nothing at all.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New CannotUpdateAddressIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(CannotUpdateAddressIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
