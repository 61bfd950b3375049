' Severity-None issue with the fixed message that a primary address cannot be deleted. Assert adds
' it to the business object's ValidationIssues when the expression is true. When it is false,
' Assert removes the entry keyed by the object Guid and this type's full name.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
namespace CustomerInfo
    <Serializable()>
Public Class DeletePrimaryAddressIssue
	Inherits IssueBase

	Public Sub New(ByVal BusinessObject As IBusinessObject)
		MyBase.New(BusinessObject, "", IssueSeverityEnum.None, Nothing, False, "Primary address cannot be deleted")
	End Sub

	Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
		Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(DeletePrimaryAddressIssue).FullName)
	End Function

	Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal BusinessObject As IBusinessObject)

		If Expression Then
			BusinessObject.ValidationIssues.Add(New DeletePrimaryAddressIssue(BusinessObject))
		Else
			BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
		End If

	End Sub

End Class
End Namespace
