' Adds an Error issue to a business object's ValidationIssues when the caller's condition holds,
' reporting that the postal code already exists for another record. When the condition fails, the
' issue is removed by the key from GetKey. That key joins the object's Guid and this type's full
' name with colons.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Namespace CustomerInfo

  <Serializable()> _
  Public Class CountryPostalCodesExistsForRecordIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Postal Code exists for another record.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' With a Nothing object the key has an empty Guid part, leaving only the type name between
        ' colons.
        Return String.Format("{0}:{1}:", String.Empty, GetType(CountryPostalCodesExistsForRecordIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CountryPostalCodesExistsForRecordIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' A Nothing object makes Assert return without touching any issues.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New CountryPostalCodesExistsForRecordIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(CountryPostalCodesExistsForRecordIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
