' Declares an e-mail definition attached to an IAbstractReviewProcessBase through
' AbstractReviewProcessBaseId, and a collection of such definitions. It holds the recipient kind
' and the reviewer and staff roles, each as an ICode with a String twin, plus a notification id
' and body text. IAbstractCallSubmissionTypeReviewProcessEmail mirrors these properties and points
' back here by AbstractReviewProcessEmailBaseId.
Imports CALNENIX.API.Core
Namespace AbstractInfo

Public Interface IAbstractReviewProcessEmailBase
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractReviewProcessEmailBaseId As Long
		Property AbstractReviewProcessBaseId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property StaffOrReviewerCode As CALNENIX.API.Core.ICode
		Property StaffOrReviewerCodeString As String
    Property ReviewerRoleCode() As CALNENIX.API.Core.ICode
        Property ReviewerRoleCodeString() As String
    Property NotificationServiceNotificationId As Long
		Property NotificationEmailBody As String
		Property Comments As String
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property AddedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ConcurrencyId As Long
	Property StaffRoleCode As CALNENIX.API.Core.ICode
	Property StaffRoleCodeString As String
End Interface

Public Interface IAbstractReviewProcessEmailBases
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractReviewProcessEmailBase
Function CreateNew() As IAbstractReviewProcessEmailBase
Function AddNew() As IAbstractReviewProcessEmailBase
Function Add(Item As IAbstractReviewProcessEmailBase) As Integer
Sub Remove(Item As IAbstractReviewProcessEmailBase)
''' <summary>
''' Takes the e-mail definition id, not the parent process id.
''' </summary>
Sub Fill(AbstractReviewProcessEmailBaseId As Long)
End Interface
End Namespace
