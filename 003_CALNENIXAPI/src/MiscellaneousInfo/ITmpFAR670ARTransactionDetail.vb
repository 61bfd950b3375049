' Detail row that shares ARTransactionNumber and ReportingJobId with ITmpFAR670ARTransaction. It
' holds account, function code, order reference, company number, base amount, and separate
' intercompany and consolidated GL numbers, currencies and exchange rates. It has only AddedBy and
' AddedOn stamps and no ConcurrencyId.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface ITmpFAR670ARTransactionDetail
	Inherits IBusinessObject

		Property ARTransactionNumber() As Int64
		Property OrganizationId() As String
		Property Account() As String
		Property TransactionFunctionCode() As String
		Property OrderNumber() As String
		Property OrderLineNumber() As Decimal
		Property CompanyNumber() As String
		Property BaseAmount() As Decimal
		Property IntercompanyGLTransactionNumber() As Int64
		Property IntercompanyGLCurrency() As ICode
		Property IntercompanyGLCurrencyString() As String
		Property IntercompanyGLExchangeRate() As Decimal
		Property ConsolidatedGLTransactionNumber() As Int64
		Property ConsolidatedGLCurrency() As ICode
		Property ConsolidatedGLCurrencyString() As String
		Property ConsolidatedGLExchangeRate() As Decimal
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		Property ReportingJobId() As String


	End Interface 


End Namespace 
