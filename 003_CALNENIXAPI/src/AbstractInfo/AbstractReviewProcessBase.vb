' Declares a review process step defined for an organization and unit without any call or
' submission-type key, and a collection of such steps. A step describes the review type and
' stages, whether several reviewers or a separate lead review are needed, the event code, and the
' external, internal and assignment statuses it results in. It also sets notification,
' staff-action, minimum-reviewer and outcome flags, and owns a child collection of e-mail
' definitions. IAbstractCallSubmissionTypeReviewProcess repeats most of these properties and
' refers to a step here through AbstractReviewProcessBaseId.
Imports CALNENIX.API.CustomerInfo
Namespace AbstractInfo
Public Interface IAbstractReviewProcessBase
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractReviewProcessBaseId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property ReviewTypeCode As CALNENIX.API.Core.ICode
		Property ReviewTypeCodeString As String
		Property StaffReviewStageCode As CALNENIX.API.Core.ICode
		Property StaffReviewStageCodeString As String
		Property FinalistStageCode As CALNENIX.API.Core.ICode
		Property FinalistStageCodeString As String
		''' <summary>
		''' Both requirements are declared as codes, not Boolean flags. They appear only here,
		''' together with the review type and the two stage codes, and not on
		''' IAbstractCallSubmissionTypeReviewProcess.
		''' </summary>
		Property RequiresMultipleReviewersCode As CALNENIX.API.Core.ICode
		Property RequiresMultipleReviewersCodeString As String
		Property RequiresSeparateLeadReviewCode As CALNENIX.API.Core.ICode
		Property RequiresSeparateLeadReviewCodeString As String
		Property ReviewProcessSequence As Integer
		Property ReviewProcessEventCode As CALNENIX.API.Core.ICode
		Property ReviewProcessEventCodeString As String
		Property ResultingExternalStatusCode As CALNENIX.API.Core.ICode
		Property ResultingExternalStatusCodeString As String
		Property ResultingInternalStatusCode As CALNENIX.API.Core.ICode
		Property ResultingInternalStatusCodeString As String
		Property RequiresStaffActionFlag As Boolean
		Property RequiresMinimumReviewersInvitedFlag As Boolean
		Property NotifyAuthorFlag As Boolean
		Property AuthorNotificationServiceNotificationId As Long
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
		Property AuthorNotificationEmailBody As String
		Property RequiresMinimumReviewersAcceptedFlag As Boolean
		Property RequiresMinimumReviewsCompletedFlag As Boolean
		Property ResultingAssignmentStatusCode As CALNENIX.API.Core.ICode
		Property ResultingAssignmentStatusCodeString As String
		''' <summary>
		''' Child e-mail definitions. Each IAbstractReviewProcessEmailBase holds this record's id in
		''' AbstractReviewProcessBaseId.
		''' </summary>
		ReadOnly Property AbstractReviewProcessEmailBases As IAbstractReviewProcessEmailBases
    ''' <summary>
    ''' The empty parentheses make no difference in VB, so this declares the same kind of property
    ''' as the others.
    ''' </summary>
    Property AuthorCanEditFlag() As Boolean

End Interface
Public Interface IAbstractReviewProcessBases
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractReviewProcessBase
Function CreateNew() As IAbstractReviewProcessBase
Function AddNew() As IAbstractReviewProcessBase
Function Add(Item As IAbstractReviewProcessBase) As Integer
Sub Remove(Item As IAbstractReviewProcessBase)
Sub Fill(AbstractReviewProcessBaseId As Long)
End Interface
End Namespace
