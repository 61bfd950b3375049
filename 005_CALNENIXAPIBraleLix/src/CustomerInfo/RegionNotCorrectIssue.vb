' Adds an Error issue saying a mapped region already exists for another record to a business
' object's ValidationIssues when the caller's condition holds, and removes it otherwise. GetKey
' builds the shared key from the object's Guid and this type's full name.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Namespace CustomerInfo

  <Serializable()> _
  Public Class RegionNotCorrectIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Mapped Region already exists for another record.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' Without an object the key keeps an empty Guid part and the type name between colons.
        Return String.Format("{0}:{1}:", String.Empty, GetType(RegionNotCorrectIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(RegionNotCorrectIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' When the object is Nothing, Assert neither adds nor removes anything.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New RegionNotCorrectIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(RegionNotCorrectIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
