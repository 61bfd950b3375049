' Adds an Error issue saying the postal code should be numeric to a business object's
' ValidationIssues when the caller's condition holds. It removes the issue otherwise, using the
' key GetKey forms from the object's Guid and this type's full name.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Namespace CustomerInfo

  <Serializable()> _
  Public Class IsNumericPostalCodeIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Postal Code should be numeric.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' For a Nothing object the key drops the Guid and keeps only the colon-wrapped type name.
        Return String.Format("{0}:{1}:", String.Empty, GetType(IsNumericPostalCodeIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(IsNumericPostalCodeIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' Assert does nothing when the object is Nothing.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New IsNumericPostalCodeIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(IsNumericPostalCodeIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
