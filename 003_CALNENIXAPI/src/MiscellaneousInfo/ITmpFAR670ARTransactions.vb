' Typed collection of ITmpFAR670ARTransaction items. Its Fill takes transaction number, order
' number, Decimal order line and reporting job id, a subset of the transaction's own fields.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface ITmpFAR670ARTransactions
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As ITmpFAR670ARTransaction
		Function CreateNew() As ITmpFAR670ARTransaction
		Function AddNew() As ITmpFAR670ARTransaction
		Overloads Function Add( ByVal Item as ITmpFAR670ARTransaction) as Int32
		Overloads Sub Remove( ByVal Item as ITmpFAR670ARTransaction)
		Overloads Sub Fill( ARTransactionNumber as Int64,  OrderNumber as String,  OrderLineNumber as Decimal, ReportingJobId as String)

	End Interface 

End Namespace
