' Error row recording order, product, subsystem, organization, invoice and bill and ship customer
' context. It adds an ErrorNumber string and a ReportingJobId, and has no audit or concurrency
' fields.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface ITmpFAR670Error
	Inherits IBusinessObject

		Property OrderNumber() As String
		Property OrderLineNumber() As Decimal
		Property ProductId() As Int64
		Property Subsystem() As String
		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property InvoiceNumber() As String
		Property InvoiceDate() As DateTime
		Property BillMasterCustomerId() As String
		Property BillSubCustomerId() As Int32
		Property ShipMasterCustomerId() As String
		Property ShipSubCustomerId() As Int32
		Property ErrorNumber() As String
		Property ReportingJobId() As String


	End Interface 


End Namespace 
