' Narrows IBusinessObjectCollection to IBPAParagraph6 items; Fill selects by organization, unit,
' publication, statement date and a Decimal RowNumber.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph6S
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph6

		Function CreateNew() As IBPAParagraph6
		Function AddNew() As IBPAParagraph6
		Function Add(ByVal Item As IBPAParagraph6) As Integer
		Sub Remove(ByVal Item As IBPAParagraph6)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal RowNumber As Decimal)
	End Interface
End Namespace
