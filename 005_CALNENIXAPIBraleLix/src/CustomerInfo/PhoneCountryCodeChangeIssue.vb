' Raises or clears a warning-level yes/no question when a phone's country code changes, stored on
' the business object's own ValidationIssues.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Public Class PhoneCountryCodeChangeIssue
        Inherits CustomerYesNoIssueBase
        Public Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
            ' Uses the yes/no base with Warning severity, subsystem "CUS", message number 80 and
            ' an empty final string.
            MyBase.New(BusinessObject, "", CALNENIX.API.Core.Validation.IssueSeverityEnum.Warning, "CUS", 80, "")
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.Core.IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(PhoneCountryCodeChangeIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New PhoneCountryCodeChangeIssue(BusinessObject))
            Else
                ' The key is the Guid, the full type name and a trailing colon, one per object.
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub
    End Class

End Namespace
