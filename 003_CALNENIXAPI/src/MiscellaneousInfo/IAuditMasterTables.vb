' Narrows IBusinessObjectCollection to IAuditMasterTable items; Fill takes a single table name,
' the item's TableName.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IAuditMasterTables
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAuditMasterTable

		Function CreateNew() As IAuditMasterTable
		Function AddNew() As IAuditMasterTable
		Function Add(ByVal Item As IAuditMasterTable) As Integer
		Sub Remove(ByVal Item As IAuditMasterTable)
		Sub Fill(ByVal TableName As String)
	End Interface
End Namespace
