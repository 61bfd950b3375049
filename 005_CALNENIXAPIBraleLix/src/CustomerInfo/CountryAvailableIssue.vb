' Adds an Error issue, reporting that the country code is not valid, to a business object's
' ValidationIssues when the caller's condition is true. When the condition is false it removes the
' issue by the key GetKey builds from the object's Guid and this type's full name.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core
Namespace CustomerInfo

  <Serializable()> _
  Public Class CountryAvailableIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, "Country Code not valid.")
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String

      If BusinessObject Is Nothing Then
        ' When no object is given, the key is the type's full name between two colons, with
        ' nothing before the first.
        Return String.Format("{0}:{1}:", String.Empty, GetType(CountryAvailableIssue).FullName)
      Else
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CountryAvailableIssue).FullName)
      End If


    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

      ' Nothing is added or removed for a Nothing object.
      If BusinessObject IsNot Nothing Then
        If Expression Then
          BusinessObject.ValidationIssues.Add(New CountryAvailableIssue(BusinessObject))
        Else
          BusinessObject.ValidationIssues.Remove(CountryAvailableIssue.GetKey(BusinessObject))
        End If
      End If

    End Sub

  End Class


End Namespace
