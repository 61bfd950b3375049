' Narrows IBusinessObjectCollection to IBPAParagraph8 items; Fill selects by organization, unit,
' publication, statement date and a Decimal RowNumber.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph8S
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph8

		Function CreateNew() As IBPAParagraph8
		Function AddNew() As IBPAParagraph8
		Function Add(ByVal Item As IBPAParagraph8) As Integer
		Sub Remove(ByVal Item As IBPAParagraph8)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal RowNumber As Decimal)
	End Interface
End Namespace
