' Business object for paragraph 9 values: a circulation claim year as text, an audit agency code
' in ICode and string form, decimal paid, non-paid and post-expire counts, an average annual
' price, issue identifiers, a job id and audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph9
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property CirculationClaimYear() As String
		Property AuditAgencyCode() As ICode
		Property AuditAgencyCodeString() As String
		Property IssueDate() As Date
		Property IssueSeq() As Long
		Property QualifiedNonPaid() As Decimal
		Property QualifiedPaid() As Decimal
		Property PostExpire() As Decimal
		Property AverageAnnualPrice() As Decimal
		Property JobId() As Long
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
