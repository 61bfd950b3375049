' Attaches an Error issue about a mapped branch that already exists for another record to a
' business object's ValidationIssues when the caller's condition holds. It removes the issue when
' the condition does not hold. GetKey builds the key from the object's Guid and this type's full
' name, and Remove looks the issue up by that key.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Namespace CustomerInfo

  <Serializable()> _
  Public Class BranchNotCorrectIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Mapped Branch already exists for another record.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' With no object the Guid part is empty, so the key is a colon, the full type name and a
        ' colon.
        Return String.Format("{0}:{1}:", String.Empty, GetType(BranchNotCorrectIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(BranchNotCorrectIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' A Nothing object is ignored: nothing is added or removed.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New BranchNotCorrectIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(BranchNotCorrectIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
