' Business object for paragraph 10 values of a publication statement: average annual order price,
' issues per year and a renewal rate, all Decimal, alongside the five values IBPAParagraph10s.Fill
' takes, a job id and audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph10
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property IssueDate() As Date
		Property AverageAnnualOrderPrice() As Decimal
		Property IssuesPerYear() As Decimal
		Property RenewalRatePaidSubscribers() As Decimal
		Property JobId() As Long
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
