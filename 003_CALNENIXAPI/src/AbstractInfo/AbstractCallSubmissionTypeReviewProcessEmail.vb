' Declares an e-mail entry that belongs to a submission type's review process step, and a
' collection of such entries. Each entry holds the id of its parent step and the id of an
' IAbstractReviewProcessEmailBase, and exposes both through read-only navigation properties. Its
' other properties mirror that base interface: recipient kind, reviewer and staff roles,
' notification id, body and comments.
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeReviewProcessEmail
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeReviewProcessEmailId As Long
		Property AbstractCallSubmissionTypeReviewProcessId As Long
		Property AbstractReviewProcessEmailBaseId As Long
  Property OrganizationId As String
	Property OrganizationUnitId As String
	''' <summary>
	''' Recipient kind, reviewer role and staff role each come as an ICode plus a String counterpart
	''' with the same stem.
	''' </summary>
	Property StaffOrReviewerCode As CALNENIX.API.Core.ICode
		Property StaffOrReviewerCodeString As String
    Property ReviewerRoleCode() As CALNENIX.API.Core.ICode
        Property ReviewerRoleCodeString() As String
		Property NotificationserviceNotificationId As Long
		Property NotificationEmailBody As String
		Property Comments As String
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property AddedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ConcurrencyId As Long
		Property StaffRoleCode As CALNENIX.API.Core.ICode
		Property StaffRoleCodeString As String
	ReadOnly Property AbstractReviewProcessEmailBaseInfo As IAbstractReviewProcessEmailBase
	ReadOnly Property AbstractCallSubmissionTypeReviewProcessInfo As IAbstractCallSubmissionTypeReviewProcess

End Interface
Public Interface IAbstractCallSubmissionTypeReviewProcessEmails
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeReviewProcessEmail
	Function CreateNew() As IAbstractCallSubmissionTypeReviewProcessEmail
	Function AddNew() As IAbstractCallSubmissionTypeReviewProcessEmail
	Function Add(Item As IAbstractCallSubmissionTypeReviewProcessEmail) As Integer
	Sub Remove(Item As IAbstractCallSubmissionTypeReviewProcessEmail)
	Sub Fill(AbstractCallSubmissionTypeReviewProcessEmailId As Long)
End Interface
End Namespace
