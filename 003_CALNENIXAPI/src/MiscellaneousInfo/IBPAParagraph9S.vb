' Narrows IBusinessObjectCollection to IBPAParagraph9 items; Fill's last filter is
' CirculationClaimYear as a String, not an issue sequence or an issue date.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph9S
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph9

		Function CreateNew() As IBPAParagraph9
		Function AddNew() As IBPAParagraph9
		Function Add(ByVal Item As IBPAParagraph9) As Integer
		Sub Remove(ByVal Item As IBPAParagraph9)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal CirculationClaimYear As String)
	End Interface
End Namespace
