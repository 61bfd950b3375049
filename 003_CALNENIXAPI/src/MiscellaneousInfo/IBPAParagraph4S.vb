' Narrows IBusinessObjectCollection to IBPAParagraph4 items; Fill takes the identifying values
' through IssueSeq plus RowNumber, which is passed as a Decimal to match the item's property.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph4S
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph4

		Function CreateNew() As IBPAParagraph4
		Function AddNew() As IBPAParagraph4
		Function Add(ByVal Item As IBPAParagraph4) As Integer
		Sub Remove(ByVal Item As IBPAParagraph4)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal IssueSeq As Long, ByVal RowNumber As Decimal)
	End Interface
End Namespace
