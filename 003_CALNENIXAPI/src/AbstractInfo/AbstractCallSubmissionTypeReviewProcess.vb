' Declares a review process step attached to one call submission type, and a collection of such
' steps. A step has its own id, points to an IAbstractReviewProcessBase through
' AbstractReviewProcessBaseId, and repeats the organization, unit, call and submission-type
' strings used across AbstractInfo. It declares most of the event, status, notification and
' outcome properties of IAbstractReviewProcessBase. It also exposes its own e-mail entries as a
' child collection.
Imports CALNENIX.API.CustomerInfo
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeReviewProcess
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeReviewProcessId As Long
		Property AbstractReviewProcessBaseId As Long
	Property OrganizationId As String
	Property OrganizationUnitId As String
	Property AbstractCallCode As String
	Property SubmissionTypeCode As String
	''' <summary>
	''' ReviewProcessSequence is a plain Integer. The interface sets no range or uniqueness rule on
	''' it, so any ordering rule belongs to the implementation.
	''' </summary>
	Property ReviewProcessSequence As Integer
		Property ReviewProcessEventCode As CALNENIX.API.Core.ICode
		Property ReviewProcessEventCodeString As String
		Property ResultingExternalStatusCode As CALNENIX.API.Core.ICode
		Property ResultingExternalStatusCodeString As String
		Property ResultingInternalStatusCode As CALNENIX.API.Core.ICode
		Property ResultingInternalStatusCodeString As String
	Property RequiresStaffActionFlag As Boolean
	Property AuthorCanEditFlag As Boolean
	Property NotifyAuthorFlag As Boolean
	Property AuthorNotificationServiceNotificationId As Long
	Property AuthorNotificationEmailBody As String
	Property NotifyReviewerFlag As Boolean
	Property NotifyStaffFlag As Boolean
	Property CreateAuthorCustomerActivityFlag As Boolean
	Property EventCaptionText As String
	Property EventExplanationText As String
	Property Comments As String
		Property FinalistFlag As Boolean
		Property AcceptedFlag As Boolean
		Property FinalReviewCompletedFlag As Boolean
		Property FinalDecisionFlag As Boolean
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property AddedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ConcurrencyId As Long
	''' <summary>
	''' Child e-mail entries. Each IAbstractCallSubmissionTypeReviewProcessEmail points back here
	''' through AbstractCallSubmissionTypeReviewProcessId and
	''' AbstractCallSubmissionTypeReviewProcessInfo.
	''' </summary>
	ReadOnly Property AbstractCallSubmissionTypeReviewProcessEmails As IAbstractCallSubmissionTypeReviewProcessEmails
	Property ResultingAssignmentStatusCode As CALNENIX.API.Core.ICode
	Property ResultingAssignmentStatusCodeString As String
	Property RequiresMinimumReviewersInvitedFlag As Boolean
	Property RequiresMinimumReviewersAcceptedFlag As Boolean
	Property RequiresMinimumReviewsCompletedFlag As Boolean

	ReadOnly Property AbstractReviewProcessBaseInfo As CALNENIX.API.AbstractInfo.IAbstractReviewProcessBase
	ReadOnly Property AbstractCallSubmissionTypeInfo As CALNENIX.API.AbstractInfo.IAbstractCallSubmissionType

End Interface
Public Interface IAbstractCallSubmissionTypeReviewProcessList
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeReviewProcess
Function CreateNew() As IAbstractCallSubmissionTypeReviewProcess
Function AddNew() As IAbstractCallSubmissionTypeReviewProcess
Function Add(Item As IAbstractCallSubmissionTypeReviewProcess) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeReviewProcess)
''' <summary>
''' Takes a single process id, unlike IAbstractCallSubmissionTypes.Fill, which takes the string key
''' of the call and submission type.
''' </summary>
Sub Fill(AbstractCallSubmissionTypeReviewProcessId As Long)
End Interface
End Namespace
