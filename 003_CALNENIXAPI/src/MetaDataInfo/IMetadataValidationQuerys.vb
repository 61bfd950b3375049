' Narrows IBusinessObjectCollection to IMetadataValidationQuery items with typed indexing,
' creation, adding and removal.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
	Public Interface IMetadataValidationQuerys
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataValidationQuery

		Function CreateNew() As IMetadataValidationQuery
		Function AddNew() As IMetadataValidationQuery
		Function Add(ByVal Item As IMetadataValidationQuery) As Integer
		Sub Remove(ByVal Item As IMetadataValidationQuery)
		''' <summary>
		''' Fill takes the numeric MetadataValidationQueryId, not a validation code string as the
		''' master and display collections do.
		''' </summary>
		Sub Fill(ByVal MetadataValidationQueryId As Long, ByVal SubmittedFlag As Boolean)
	End Interface
End Namespace
