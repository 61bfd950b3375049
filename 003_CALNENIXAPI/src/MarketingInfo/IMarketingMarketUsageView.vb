' Read-only usage row linking a market code to a list code. It holds the list source as ICode and
' String, a process date, per-channel processed counts, a record total, a Decimal list cost and
' the list category. Organization and unit identify the row.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMarketUsageView
		Inherits CALNENIX.API.Core.IBusinessObject
		ReadOnly Property ListSourceCode() As CALNENIX.API.Core.ICode
		ReadOnly Property ListSourceCodeString() As String
		ReadOnly Property ProcessDate() As Date
		ReadOnly Property EmailProcessed() As Long
		ReadOnly Property FaxProcessed() As Long
		ReadOnly Property PhoneProcessed() As Long
		ReadOnly Property MergeProcessed() As Long
		ReadOnly Property LabelProcessed() As Long
		ReadOnly Property RecordsProcessed() As Long
		ReadOnly Property ListCost() As Decimal
		ReadOnly Property MarketCode() As String
		ReadOnly Property ListCode() As String
		ReadOnly Property ListCategory() As String
		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitID() As String
	End Interface
End Namespace
