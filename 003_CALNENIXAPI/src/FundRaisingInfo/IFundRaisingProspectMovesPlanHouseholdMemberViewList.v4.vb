' Declares the collection of moves plan household member views, with an Integer-indexed ItemById
' and CreateNew, AddNew, Add and Remove members typed to the view. Its Fill takes only a moves
' plan id.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
	Public Interface IFundRaisingProspectMovesPlanHouseholdMemberViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingProspectMovesPlanHouseholdMemberView
		Function CreateNew() As IFundRaisingProspectMovesPlanHouseholdMemberView
		Function AddNew() As IFundRaisingProspectMovesPlanHouseholdMemberView
		Overloads Function Add(Item As IFundRaisingProspectMovesPlanHouseholdMemberView) As Integer
		Overloads Sub Remove(Item As IFundRaisingProspectMovesPlanHouseholdMemberView)

		Sub Fill(FundRaisingProspectMovesPlanId As Long)

	End Interface
End Namespace
