' Business object for a paragraph 8 row: a how-ordered description with a decimal total and
' percentage, a Decimal row number, a job id and audit stamps; it has no issue sequence or issue
' date.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph8
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property RowNumber() As Decimal
		Property Total() As Decimal
		Property Percentage() As Decimal
		Property JobId() As Long
		Property HowOrderedDescription() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
