' Adds an Error issue to a business object's ValidationIssues when the caller's condition holds,
' saying a mapped chapter already exists for another record. Otherwise it removes the issue.
' Assert and GetKey share the key format of Guid, colon, full type name, colon.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Namespace CustomerInfo

  <Serializable()> _
  Public Class ChapterNotCorrectIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Mapped Chapter already exists for another record.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' A Nothing object leaves the Guid part empty, so the key is only the colon-wrapped type
        ' name.
        Return String.Format("{0}:{1}:", String.Empty, GetType(ChapterNotCorrectIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ChapterNotCorrectIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' Assert skips a Nothing object instead of adding or removing.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New ChapterNotCorrectIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(ChapterNotCorrectIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
