' Business object for one clause of a validation query: a column, an operator code, filter text,
' an integer query order and a connector code, each code in ICode and string form, plus audit
' stamps and a submitted flag.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
	Public Interface IMetadataValidationQuery
		Inherits IBusinessObject

		Property MetadataValidationQueryId() As Long
		Property ValidationCode() As ICode
		Property ValidationCodeString() As String
		Property ColumnName() As String
		Property OperatorCode() As ICode
		Property OperatorCodeString() As String
		Property FilterData() As String
		Property QueryOrder() As Integer
		Property ConnectorCode() As ICode
		Property ConnectorCodeString() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		Property SubmittedFlag() As Boolean

	End Interface
End Namespace
