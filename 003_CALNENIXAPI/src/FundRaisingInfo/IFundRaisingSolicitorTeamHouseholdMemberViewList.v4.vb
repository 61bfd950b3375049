' Declares the collection of solicitor team household member views with an Integer-indexed
' ItemById and CreateNew, AddNew, Add and Remove members. Its Fill is keyed only by a customer
' solicitor team id.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
	Public Interface IFundRaisingSolicitorTeamHouseholdMemberViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingSolicitorTeamHouseholdMemberView
		Function CreateNew() As IFundRaisingSolicitorTeamHouseholdMemberView
		Function AddNew() As IFundRaisingSolicitorTeamHouseholdMemberView
		Overloads Function Add(Item As IFundRaisingSolicitorTeamHouseholdMemberView) As Integer
		Overloads Sub Remove(Item As IFundRaisingSolicitorTeamHouseholdMemberView)

		Sub Fill(FundRaisingCustomerSolicitorTeamId As Long)
	End Interface
End Namespace
