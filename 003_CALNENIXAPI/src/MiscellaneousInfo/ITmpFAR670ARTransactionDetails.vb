' Typed collection of ITmpFAR670ARTransactionDetail items. Its Fill takes seven values in order:
' transaction number, organization, account, function code, order number, Decimal order line and
' reporting job id.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface ITmpFAR670ARTransactionDetails
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As ITmpFAR670ARTransactionDetail
		Function CreateNew() As ITmpFAR670ARTransactionDetail
		Function AddNew() As ITmpFAR670ARTransactionDetail
		Overloads Function Add( ByVal Item as ITmpFAR670ARTransactionDetail) as Int32
		Overloads Sub Remove( ByVal Item as ITmpFAR670ARTransactionDetail)
		Overloads Sub Fill( ARTransactionNumber as Int64,  OrganizationId as String,  Account as String,  TransactionFunctionCode as String,  OrderNumber as String,  OrderLineNumber as Decimal, ReportingJobId as String)

	End Interface 


End Namespace 
