' Declares a reviewer registered within an organization and unit, identified by MasterCustomerId
' with SubCustomerId. Read-only properties lead to the reviewer's terms, expertise list, committee
' member, committee, customer, and the per-submission-type reviewer entries.
Imports CALNENIX.API.CommitteeInfo
Namespace AbstractInfo
Public Interface IAbstractReviewer
Inherits CALNENIX.API.Core.IBusinessObject
		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property MasterCustomerId() As String
		Property SubCustomerId() As Integer
		Property Comments() As String
		Property CommitteeMemberId() As Long
		Property SourceCommitteeMasterCustomer() As String
		Property SourceCommitteeSubCustomer() As Integer
		ReadOnly Property AddedOn() As Date
		ReadOnly Property AddedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property AbstractReviewerTerms() As IAbstractReviewerTerms
		ReadOnly Property CommitteeMemberInfo() As ICommitteeMember
		ReadOnly Property CommitteeInfo() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property AbstractReviewerExpertiseList() As IAbstractReviewerExpertiseList
		ReadOnly Property AbstractCallSubmissionTypeReviewers As IAbstractCallSubmissionTypeReviewers
		''' <summary>
		''' MasterSubId is a read-only String with no setter, so how it is built is up to the
		''' implementation.
		''' </summary>
		ReadOnly Property MasterSubId As String

	End Interface

	End Namespace
