' Adds an Error issue reporting an invalid mapped chapter to a business object's ValidationIssues
' when the caller's condition holds, and removes it otherwise. GetKey gives one key per object and
' issue type, built from the object's Guid and this type's full name, and Remove uses that key.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core


Namespace CustomerInfo

  <Serializable()> _
  Public Class InvalidChapterIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Invalid Mapped Chapter.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' A Nothing object yields a key with an empty Guid part, just the full type name between
        ' colons.
        Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidChapterIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidChapterIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' Assert leaves the issues alone when the object is Nothing.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New InvalidChapterIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(InvalidChapterIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
