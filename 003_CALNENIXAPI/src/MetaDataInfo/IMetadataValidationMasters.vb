' Narrows IBusinessObjectCollection to IMetadataValidationMaster items; Fill takes a validation
' code as a string plus a submitted flag, matching the master's ValidationCodeString.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
	Public Interface IMetadataValidationMasters
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataValidationMaster

		Function CreateNew() As IMetadataValidationMaster
		Function AddNew() As IMetadataValidationMaster
		Function Add(ByVal Item As IMetadataValidationMaster) As Integer
		Sub Remove(ByVal Item As IMetadataValidationMaster)
		Sub Fill(ByVal ValidationCode As String, ByVal SubmittedFlag As Boolean)
	End Interface
End Namespace
