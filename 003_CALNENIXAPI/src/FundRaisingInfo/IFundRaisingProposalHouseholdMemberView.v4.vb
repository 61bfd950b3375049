' Exposes a read-only row that joins a household member to a fundraising proposal. It carries the
' member's identifiers and name alongside the proposal's key fields, status and requested amount.
' Every property is ReadOnly, so the interface gives no way to edit the row.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


	Public Interface IFundRaisingProposalHouseholdMemberView
		Inherits IBusinessObject

		''' <summary>
		''' The member id is a Long, but the household id is a String.
		''' </summary>
		ReadOnly Property CustomerHouseholdMemberId As Long
		ReadOnly Property CustomerHouseholdId As String


		ReadOnly Property LastFirstName As String

		ReadOnly Property OrganizationId As String
		ReadOnly Property OrganizationUnitId As String
		ReadOnly Property MasterCustomerId As String
		ReadOnly Property SubCustomerId As Integer
		ReadOnly Property Description As String
		ReadOnly Property SubmissionDate As DateTime
		ReadOnly Property ProposalStatusCode As ICode
		ReadOnly Property ProposalStatusCodeString As String
		ReadOnly Property RequestedAmount As Decimal
		ReadOnly Property ProposalId As String

	End Interface

End Namespace
