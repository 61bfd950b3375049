' Business object for a paragraph 3B row: a qualification method code in ICode and string form,
' decimal counts qualified within one, two and three years, paid and non-paid totals, a source
' text, a row number, identifying values and audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3B
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property IssueSeq() As Long
		Property QualificationMethodCode() As ICode
		Property QualificationMethodCodeString() As String
		Property QualifiedWithin1YR() As Decimal
		Property QualifiedWithin2YR() As Decimal
		Property QualifiedWithin3YR() As Decimal
		Property TotalQualifiedPaid() As Decimal
		Property TotalQualifiedNonPaid() As Decimal
		Property QualificationSource() As String
		Property IssueDate() As Date
		Property JobId() As Long
		Property RowNumber() As Decimal
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
