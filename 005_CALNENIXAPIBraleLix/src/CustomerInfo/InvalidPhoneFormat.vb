' Error-level issue whose message tells the user which phone format to follow, appending the
' caller's format string to a fixed sentence. Assert takes the format before the business object.
' It adds a new issue to the object's ValidationIssues when the expression is true and removes by
' the Guid-and-type key when it is false.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

<Serializable()>
Public Class InvalidPhoneFormat
    Inherits IssueBase
    Public Sub New(ByRef BusinessObject As IBusinessObject, ByVal strFormat As String)
        MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "The formatting of the phone number is incorrect. The phone number should be using the format : " & strFormat)
    End Sub

    Public Shared Overloads Function GetKey(ByRef BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(InvalidPhoneFormat).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal strFormat As String, ByRef BusinessObject As IBusinessObject)
        If Expression Then
            BusinessObject.ValidationIssues.Add(New InvalidPhoneFormat(BusinessObject, strFormat))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If
    End Sub

End Class
End Namespace
