' Business object for a paragraph 4 row: region and region sub code descriptions, an audit region
' break code in ICode and string form, decimal paid, non-paid, total and single copy counts, a row
' number, identifying values and audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph4
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property IssueSeq() As Long
		Property JobId() As Long
		Property RowNumber() As Decimal
		Property IssueDate() As Date
		Property QualifiedPaid() As Decimal
		Property RegionSubCodeDescription() As String
		Property QualifiedNonPaid() As Decimal
		Property TotalQualified() As Decimal
		Property SingleCopy() As Decimal
		Property RegionCodeDescription() As String
		Property AuditRegionBreakCode() As ICode
		Property AuditRegionBreakCodeString() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
