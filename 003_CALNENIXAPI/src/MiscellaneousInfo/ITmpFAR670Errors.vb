' Typed collection of ITmpFAR670Error items. Its Fill takes order number, Decimal order line and
' reporting job id, the same order and job fields the error row carries.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface ITmpFAR670Errors
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As ITmpFAR670Error
		Function CreateNew() As ITmpFAR670Error
		Function AddNew() As ITmpFAR670Error
		Overloads Function Add( ByVal Item as ITmpFAR670Error) as Int32
		Overloads Sub Remove( ByVal Item as ITmpFAR670Error)
		Overloads Sub Fill( OrderNumber as String,  OrderLineNumber as Decimal, ReportingJobId as String)

	End Interface 


End Namespace
