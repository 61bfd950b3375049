' Adds an Error issue to a business object's ValidationIssues when the caller's condition holds.
' The message names the postal code and country that are already assigned to another Primary
' Search Group. Otherwise the issue is removed by a key built from the object's Guid and this
' type's full name. The code and country affect only the message.
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core

Namespace CustomerInfo


  <Serializable> _
  Public Class PostalCodeAlreadyAssignedIssue
    Inherits IssueBase

    Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal Country As String, ByVal ZipCode As String)

      ' ZipCode fills the first placeholder and Country the second, so the code is named before
      ' its country.
      MyBase.New(BusinessObject, String.Empty, IssueSeverityEnum.Error, Nothing, False, String.Format("Postal Code '{0}' for country '{1}' is already assigned to another Primary Search Group.", ZipCode, Country))
    End Sub

    Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
      ' Reads Guid directly, so the object must not be Nothing; Assert ensures this before
      ' calling.
      Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PostalCodeAlreadyAssignedIssue).FullName)
    End Function

    Public Shared Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject, ByVal Country As String, ByVal ZipCode As String)
      If BusinessObject IsNot Nothing Then

        If Expression Then
          BusinessObject.ValidationIssues.Add(New PostalCodeAlreadyAssignedIssue(BusinessObject, Country, ZipCode))
        Else
          BusinessObject.ValidationIssues.Remove(PostalCodeAlreadyAssignedIssue.GetKey(BusinessObject))
        End If
      End If
    End Sub

  End Class


End Namespace
