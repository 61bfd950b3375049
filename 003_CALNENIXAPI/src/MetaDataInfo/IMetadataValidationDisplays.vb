' Narrows IBusinessObjectCollection to IMetadataValidationDisplay items with typed indexing,
' creation, adding and removal.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
	Public Interface IMetadataValidationDisplays
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataValidationDisplay

		Function CreateNew() As IMetadataValidationDisplay
		Function AddNew() As IMetadataValidationDisplay
		Function Add(ByVal Item As IMetadataValidationDisplay) As Integer
		Sub Remove(ByVal Item As IMetadataValidationDisplay)
		''' <summary>
		''' Fill filters by code and column as plain strings, so its code argument matches the
		''' item's ValidationCodeString rather than its ICode property.
		''' </summary>
		Sub Fill(ByVal ValidationCode As String, ByVal ColumnName As String, ByVal SubmittedFlag As Boolean)
	End Interface
End Namespace
