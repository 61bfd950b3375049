' Defines a typed collection of household member proposal views, with indexed access plus create,
' add and remove operations. Fill is keyed by the organization, organization unit and proposal id,
' the same three values that identify a proposal.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
	Public Interface IFundRaisingProposalHouseholdMemberViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingProposalHouseholdMemberView
		Function CreateNew() As IFundRaisingProposalHouseholdMemberView
		Function AddNew() As IFundRaisingProposalHouseholdMemberView
		Overloads Function Add(Item As IFundRaisingProposalHouseholdMemberView) As Integer
		Overloads Sub Remove(Item As IFundRaisingProposalHouseholdMemberView)

		Sub Fill(OrganizationId As String,
																				OrganizationUnitId As String,
																				ProposalId As String
		)
	End Interface
End Namespace
