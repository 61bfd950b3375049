' Declares the collection of recognition household member views with an Integer-indexed ItemById
' and CreateNew, AddNew, Add and Remove members. Its Fill is keyed only by a customer recognition
' id.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
	Public Interface IFundRaisingRecognitionHouseholdMemberViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingRecognitionHouseholdMemberView
		Function CreateNew() As IFundRaisingRecognitionHouseholdMemberView
		Function AddNew() As IFundRaisingRecognitionHouseholdMemberView
		Overloads Function Add(Item As IFundRaisingRecognitionHouseholdMemberView) As Integer
		Overloads Sub Remove(Item As IFundRaisingRecognitionHouseholdMemberView)

		Sub Fill(CustomerRecognitionId As Long)
	End Interface
End Namespace
