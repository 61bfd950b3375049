' Error-level issue for a customer activity whose followup date falls on a day before its activity
' date. Here Assert takes no condition argument: it computes the condition from the activity's own
' dates and writes to its ValidationIssues.
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation


Namespace CustomerInfo

<Serializable()>
Public Class FollowupDateShouldBeGreater
    Inherits IssueBase

    Sub New(ByVal BusinessObject As ICustomerActivity)
        MyBase.New(BusinessObject, "", Core.Validation.IssueSeverityEnum.Error, Nothing, False, "Due Date cannot be less than Contact Date " + BusinessObject.ParentActivityRecord.ActivityDate.ToString())
    End Sub

    Public Shared Overloads Function GetKey(ByVal BusinessObject As ICustomerActivity) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(FollowupDateShouldBeGreater).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal BusinessObject As ICustomerActivity)

        ' A followup date equal to DateTime.MinValue is never flagged. Only the date parts are
        ' compared, so a followup earlier in the day on the same day as the activity passes.
        If BusinessObject.FollowupDate > DateTime.MinValue AndAlso BusinessObject.FollowupDate.Date < BusinessObject.ActivityDate.Date Then
            BusinessObject.ValidationIssues.Add(New FollowupDateShouldBeGreater(BusinessObject))
        Else
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
        End If

    End Sub

End Class

End Namespace
