' Ties a validation code, exposed both as ICode and as a string, to a column name and an integer
' display order, with read-only audit stamps and a writable submitted flag.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
	Public Interface IMetadataValidationDisplay
		Inherits IBusinessObject

		Property ValidationCode() As ICode
		Property ValidationCodeString() As String
		Property ColumnName() As String
		Property DisplayOrder() As Integer
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		Property SubmittedFlag() As Boolean

	End Interface
End Namespace
