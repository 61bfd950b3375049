' Business object for one add or drop row of a reporting job; its first nine properties are
' exactly the values IBPAAddDrops.Fill takes, and the rest hold issue dates, a label address,
' copies, audit stamps and State.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAAddDrop
		Inherits IBusinessObject

		Property ReportingJobId() As Long
		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property IssueSeq() As Long
		Property MasterCustomerId() As String
		Property SubCustomerId() As Integer
		Property AddDrop() As String
		Property IssueDate() As Date
		Property LabelName() As String
		Property Address1() As String
		Property City() As String
		Property PostalCode() As String
		Property IssueStartDate() As Date
		Property IssueEndDate() As Date
		Property Copies() As Long
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		Property State() As String

	End Interface
End Namespace
