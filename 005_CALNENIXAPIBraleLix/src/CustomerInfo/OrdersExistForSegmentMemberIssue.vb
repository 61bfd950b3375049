' Adds or clears an error issue refusing to delete a segment record that orders still reference,
' stored on the business object's own ValidationIssues.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    <Serializable()>
    Public Class OrdersExistForSegmentMemberIssue
        Inherits IssueBase
        Sub New(ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
            ' The literal message text is followed by an empty string array, so no extra values
            ' are supplied with it.
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "Cannot delete the segment record as reference to this exists in orders", New String() {})
        End Sub

        Public Overloads Shared Function GetKey(ByVal BusinessObject As IBusinessObject) As String
            Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(OrdersExistForSegmentMemberIssue).FullName)
        End Function

        Public Shared Sub Assert(Expression As Boolean, ByVal BusinessObject As CALNENIX.API.Core.IBusinessObject)
            If Expression Then
                BusinessObject.ValidationIssues.Add(New OrdersExistForSegmentMemberIssue(BusinessObject))
            Else
                ' The key is the object's Guid and full type name, with a trailing colon.
                BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
            End If
        End Sub

    End Class

End Namespace
