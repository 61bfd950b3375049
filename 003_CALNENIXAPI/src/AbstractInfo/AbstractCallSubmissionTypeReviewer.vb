' Declares a reviewer assigned to one call submission type, and a collection of such reviewers.
' The reviewer is placed by the organization, unit, call and submission-type strings. It is
' identified as a person by MasterCustomerId with SubCustomerId and can be linked to a committee
' member and a source committee. Read-only properties lead to the customer, the IAbstractReviewer
' record, the committee member, staff, the submission type and the per-submission reviewer list,
' and report assignment counts.
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeReviewer
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeReviewerId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property AbstractCallCode As String
		Property SubmissionTypeCode As String
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
	Property EmailAddress As String
	Property AppointmentDate As DateTime
	Property ParticipationStatusCode As CALNENIX.API.Core.ICode
	Property ParticipationStatusCodeString As String
	Property ParticipationStatusDate As DateTime
	Property Comments As String
	''' <summary>
	''' IAbstractReviewer names the matching properties SourceCommitteeMasterCustomer and
	''' SourceCommitteeSubCustomer, without the Id suffix. Values moved between the two interfaces
	''' must therefore be mapped by hand.
	''' </summary>
	Property CommitteeMemberId As Long
	Property SourceCommitteeMasterCustomerId As String
	Property SourceCommitteeSubCustomerId As Integer
	Property ReviewerSourceCode As CALNENIX.API.Core.ICode
	Property ReviewerSourceCodeString As String
	ReadOnly Property AddedOn As DateTime
	ReadOnly Property AddedBy As String
	ReadOnly Property ChangedOn As DateTime
	ReadOnly Property ChangedBy As String
	ReadOnly Property ConcurrencyId As Long
	ReadOnly Property CustomerInfo As CALNENIX.API.CustomerInfo.ICustomer
	ReadOnly Property AbstractReviewerInfo As IAbstractReviewer
	ReadOnly Property CommitteeMemberInfo As CALNENIX.API.CommitteeInfo.ICommitteeMember
	ReadOnly Property AbstractCallSubmissionTypeStaffInfo As IAbstractCallSubmissionTypeStaff
	ReadOnly Property CommitteeInfo As CALNENIX.API.CustomerInfo.ICustomer
	ReadOnly Property AbstractCallSubmissionTypeInfo As CALNENIX.API.AbstractInfo.IAbstractCallSubmissionType
	ReadOnly Property AbstractSubmissionReviewers As IAbstractSubmissionReviewers
	Property ReviewerRoleCode As CALNENIX.API.Core.ICode
	Property ReviewerRoleCodeString As String
	Property ParticipationReasonCode As CALNENIX.API.Core.ICode
	Property ParticipationReasonCodeString As String
	''' <summary>
	''' The four assignment counts have no setter, so callers cannot adjust them through this
	''' interface.
	''' </summary>
	ReadOnly Property NumberOfAssignments As Integer
	ReadOnly Property NumberOfOpenAssignments As Integer
	ReadOnly Property NoOfPendingAssignmentInvites As Integer
	ReadOnly Property NoOfDeclinedAssignments As Integer

End Interface
Public Interface IAbstractCallSubmissionTypeReviewers
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeReviewer
Function CreateNew() As IAbstractCallSubmissionTypeReviewer
Function AddNew() As IAbstractCallSubmissionTypeReviewer
Function Add(Item As IAbstractCallSubmissionTypeReviewer) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeReviewer)
Sub Fill(AbstractCallSubmissionTypeReviewerId As Long)
End Interface
End Namespace
