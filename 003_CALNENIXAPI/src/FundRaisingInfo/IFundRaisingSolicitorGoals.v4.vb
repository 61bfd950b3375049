' Declares the collection of solicitor goals with an Integer-indexed ItemById and CreateNew,
' AddNew, Add and Remove members. Its Fill is keyed only by a solicitor goal id.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


	Public Interface IFundRaisingSolicitorGoals
		Inherits IBusinessObjectCollection

		Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingSolicitorGoal
		Function CreateNew() As IFundRaisingSolicitorGoal
		Function AddNew() As IFundRaisingSolicitorGoal
		Overloads Function Add(Item As IFundRaisingSolicitorGoal) As Integer
		Overloads Sub Remove(Item As IFundRaisingSolicitorGoal)

		Sub Fill(
						FundRaisingSolicitorGoalId As Long
		)

	End Interface

End Namespace
