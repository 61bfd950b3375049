' Invoice message record identified by an Int64 MessageID. It holds a message code and text, an
' output type as ICode plus string, a subsystem string with its read-only code list, and audit
' fields.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IProductInvoiceMessage
	Inherits IBusinessObject

		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		Property OutputType() As ICode
		Property OutputTypeString() As String
		Property MessageID() As Int64
		Property MessageCode() As String
		Property MessageText() As String
		Property Subsystem() As String
		ReadOnly Property SubsystemList() As ICodeList


	End Interface 


End Namespace 
