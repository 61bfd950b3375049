' Narrows IBusinessObjectCollection to IBPAParagraph5 items; Fill selects by organization, unit,
' publication, statement date and a Decimal RowNumber.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph5S
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph5

		Function CreateNew() As IBPAParagraph5
		Function AddNew() As IBPAParagraph5
		Function Add(ByVal Item As IBPAParagraph5) As Integer
		Sub Remove(ByVal Item As IBPAParagraph5)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal RowNumber As Decimal)
	End Interface
End Namespace
