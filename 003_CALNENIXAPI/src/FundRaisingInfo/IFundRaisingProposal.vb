' Defines the contract for a fundraising proposal business object. A proposal is keyed by
' organization, organization unit, customer and proposal ids, and it carries its deadline,
' submission, review and decision dates plus the requested and expected amounts. The audit fields,
' the concurrency id and the linked customer are read-only here, so callers can only read them
' through this interface.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo


Namespace FundRaisingInfo

	Public Interface IFundRaisingProposal
		Inherits IBusinessObject
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
		Property Description As String
		''' <summary>
		''' Status, campaign, fund and appeal each come as a pair: an ICode property and a String
		''' property with the same base name.
		''' </summary>
		Property ProposalStatusCode As ICode
		Property ProposalStatusCodeString As String
		Property DeadlineDate As DateTime
		Property SubmissionDate As DateTime
		Property ReviewDate As DateTime
		Property DecisionDate As DateTime
		Property RequestedAmount As Decimal
		Property ExpectedAmount As Decimal
		Property ContactPerson As String
		Property ContactPhone As String
		Property Purpose As String   ' PROPOSAL_PURPOSE
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ConcurrencyId As Long
		Property Campaign As ICode
		Property CampaignString As String
		Property Fund As ICode
		Property FundString As String
		Property Appeal As ICode
		Property AppealString As String
		Property ProposalId As String
		ReadOnly Property ProposalCustomer As ICustomer
		Property ContactEmailAddress As String
		Property Comments As String
	End Interface
End Namespace
