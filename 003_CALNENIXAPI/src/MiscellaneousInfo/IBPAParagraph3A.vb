' Business object for a paragraph 3A row: primary and secondary descriptions and code
' descriptions, decimal qualified totals split into paid and non-paid with a percent of the total,
' plus identifying values, a job id and audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3A
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property IssueSeq() As Long
		Property PrimaryCodeDescription() As String
		Property IssueDate() As Date
		Property PrimaryDescription() As String
		Property SecondaryCodeDescription() As String
		Property SecondaryDescription() As String
		Property JobId() As Long
		Property TotalQualified() As Decimal
		Property PercentTotalQualified() As Decimal
		Property QualifiedNonPaid() As Decimal
		Property QualifiedPaid() As Decimal
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
