' Narrows IBusinessObjectCollection to IAuditDetailTable items, with a Fill taking master and
' detail table names that match the item's first two properties.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IAuditDetailTables
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAuditDetailTable

		Function CreateNew() As IAuditDetailTable
		Function AddNew() As IAuditDetailTable
		Function Add(ByVal Item As IAuditDetailTable) As Integer
		Sub Remove(ByVal Item As IAuditDetailTable)
		Sub Fill(ByVal MasterTable As String, ByVal DetailTable As String)
	End Interface
End Namespace
