' Business object for an audited table name and caption, with audit stamps and a writable Moddoper
' in the place of ChangedBy.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IAuditMasterTable
		Inherits IBusinessObject

		Property TableName() As String
		Property Caption() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		Property Moddoper() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		''' <summary>
		''' Read-only, so a master's detail rows are changed through the returned collection rather
		''' than by replacing it.
		''' </summary>
		ReadOnly Property DetailTables() As IAuditMasterDetailTables

	End Interface
End Namespace
