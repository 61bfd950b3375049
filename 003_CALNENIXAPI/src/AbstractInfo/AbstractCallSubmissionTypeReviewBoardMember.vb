' Describes a review board member for a call submission type, and a collection of such members. A
' member is tied to its board by AbstractCallSubmissionTypeReviewBoardId and to a person by the
' MasterCustomerId and SubCustomerId pair. The collection's Fill takes exactly those three values,
' in that order. Read-only properties expose audit data and lead to the board, the reviewer list,
' the customer, the source committee and the committee member.
Imports System.CodeDom
Imports CALNENIX.API.CommitteeInfo
Imports CALNENIX.API.Core
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeReviewBoardMember
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeReviewBoardId As Long
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
		''' <summary>
		''' Role, participation status and participation reason are each declared twice: once as an
		''' ICode and once as a String property with the same stem.
		''' </summary>
		Property ReviewerRoleCode As CALNENIX.API.Core.ICode
		Property ReviewerRoleCodeString As String
		Property AppointmentDate As DateTime
		Property ParticipationStatusDate As DateTime
		Property ChairFlag As Boolean
		Property Comments As String
		''' <summary>
		''' The audit properties and ConcurrencyId have no setter here, so callers holding only this
		''' interface cannot change them.
		''' </summary>
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property AddedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ConcurrencyId As Long
		ReadOnly Property AbstractCallSubmissionTypeReviewBoardInfo As IAbstractCallSubmissionTypeReviewBoard
		ReadOnly Property AbstractReviewersInfo As IAbstractReviewers
		ReadOnly Property CustomerInfo As CALNENIX.API.CustomerInfo.ICustomer
		Property ParticipationStatusCode As CALNENIX.API.Core.ICode
		Property ParticipationStatusCodeString As String
		Property EmailAddress As String
		Property ParticipationReasonCode As CALNENIX.API.Core.ICode
		Property ParticipationReasonCodeString As String
		Property CommitteeMemberId As Long
	Property SourceCommitteeMasterCustomerId As String
	Property SourceCommitteeSubCustomerId As Integer
	ReadOnly Property CommitteeInfo As CALNENIX.API.CustomerInfo.ICustomer
	ReadOnly Property CommitteeMemberInfo As ICommitteeMember

End Interface
Public Interface IAbstractCallSubmissionTypeReviewBoardMembers
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeReviewBoardMember
Function CreateNew() As IAbstractCallSubmissionTypeReviewBoardMember
Function AddNew() As IAbstractCallSubmissionTypeReviewBoardMember
Function Add(Item As IAbstractCallSubmissionTypeReviewBoardMember) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeReviewBoardMember)
Sub Fill(AbstractCallSubmissionTypeReviewBoardId As Long,MasterCustomerId As String,SubCustomerId As Integer)
End Interface
End Namespace
