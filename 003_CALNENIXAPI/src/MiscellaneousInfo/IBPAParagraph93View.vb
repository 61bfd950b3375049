' Read-only projection with the same members as IBPAParagraph91View, all IBPAParagraph9 field
' names, without the agency code, issue fields, job id or audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph93View
		Inherits IBusinessObject

		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property Publication() As String
		ReadOnly Property StatementDate() As Date
		ReadOnly Property AverageAnnualPrice() As Decimal
		ReadOnly Property QualifiedNonPaid() As Decimal
		ReadOnly Property QualifiedPaid() As Decimal
		ReadOnly Property PostExpire() As Decimal
		ReadOnly Property CirculationClaimYear() As String

	End Interface
End Namespace
