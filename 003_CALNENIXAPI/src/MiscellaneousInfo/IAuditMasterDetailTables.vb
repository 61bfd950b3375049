' Narrows IBusinessObjectCollection to IAuditMasterDetailTable items; Fill takes a table name and
' detail table name, the item's TableName and DetailTable, and IAuditMasterTable exposes this
' collection as DetailTables.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IAuditMasterDetailTables
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAuditMasterDetailTable

		Function CreateNew() As IAuditMasterDetailTable
		Function AddNew() As IAuditMasterDetailTable
		Function Add(ByVal Item As IAuditMasterDetailTable) As Integer
		Sub Remove(ByVal Item As IAuditMasterDetailTable)
		Sub Fill(ByVal TableName As String, ByVal DetailTable As String)
	End Interface
End Namespace
