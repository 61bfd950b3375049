' Typed collection of IProductInvoiceMessage items, with indexer, creation, add and remove members
' and a Fill keyed on the Int64 MessageID alone.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IProductInvoiceMessages
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IProductInvoiceMessage
		Function CreateNew() As IProductInvoiceMessage
		Function AddNew() As IProductInvoiceMessage
		Overloads Function Add( ByVal Item as IProductInvoiceMessage) as Int32
		Overloads Sub Remove( ByVal Item as IProductInvoiceMessage)
		Overloads Sub Fill( MessageID as Int64)

	End Interface 


End Namespace 
