' Business object for a paragraph 3C row: an address analysis code in ICode and string form,
' decimal paid, non-paid and total qualified counts, a row number, identifying values, a job id
' and audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3C
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property IssueSeq() As Long
		Property AddressAnalysisCode() As ICode
		Property AddressAnalysisCodeString() As String
		Property JobId() As Long
		Property IssueDate() As Date
		Property QualifiedPaid() As Decimal
		Property QualifiedNonPaid() As Decimal
		Property TotalQualified() As Decimal
		Property RowNumber() As Decimal
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
