' Adds an Error issue reporting an invalid mapped region to a business object's ValidationIssues
' when the caller's condition is true, and removes it when the condition is false. The key GetKey
' builds joins the object's Guid and this type's full name with colons.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core


Namespace CustomerInfo

  <Serializable()> _
  Public Class InvalidRegionIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Invalid Mapped Region.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' With no object the Guid slot is empty, so the key is the full type name wrapped in
        ' colons.
        Return String.Format("{0}:{1}:", String.Empty, GetType(InvalidRegionIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidRegionIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' A Nothing object is skipped, so no issue is added or removed.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New InvalidRegionIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(InvalidRegionIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
