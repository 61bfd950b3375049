' Narrows IBusinessObjectCollection to IMetadataTable items, giving typed indexing, creation,
' adding and removal, plus a Fill that takes a table name and a submitted flag.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
	Public Interface IMetadataTables
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataTable

		Function CreateNew() As IMetadataTable
		Function AddNew() As IMetadataTable
		Function Add(ByVal Item As IMetadataTable) As Integer
		Sub Remove(ByVal Item As IMetadataTable)
		Sub Fill(ByVal TableName As String, ByVal SubmittedFlag As Boolean)
	End Interface
End Namespace
