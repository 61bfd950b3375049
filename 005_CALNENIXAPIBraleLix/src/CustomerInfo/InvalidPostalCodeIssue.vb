' Adds an Error issue naming the postal code and country that do not match to a business object's
' ValidationIssues when the caller's condition holds. Otherwise it removes the issue by key. The
' country and code only feed the message text. The key uses just the object's Guid and this type's
' full name.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core

Namespace CustomerInfo


  <Serializable> _
  Public Class InvalidPostalCodeIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal Country As String, ByVal ZipCode As String)

      ' The message puts ZipCode first and Country second: ZipCode '1234' with Country 'XX' reads
      ' Postal Code '1234' is not valid for country 'XX'.
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, String.Format("Postal Code '{0}' is not valid for country '{1}'.", ZipCode, Country))
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
      ' Needs a non-Nothing object because it reads Guid directly; Assert checks for Nothing
      ' before it gets here.
      Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidPostalCodeIssue).FullName)
    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal Country As String, ByVal ZipCode As String)
      If BusinessObject IsNot Nothing Then

        If Expression Then
          BusinessObject.ValidationIssues.Add(New InvalidPostalCodeIssue(BusinessObject, Country, ZipCode))
        Else
          BusinessObject.ValidationIssues.Remove(InvalidPostalCodeIssue.GetKey(BusinessObject))
        End If
      End If
    End Sub

  End Class


End Namespace
