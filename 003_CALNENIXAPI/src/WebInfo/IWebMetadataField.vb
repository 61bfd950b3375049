' Settable description of one web metadata field: its owning table and object, column, control and
' data type, length, required rule, messages, list SQL and WidgetId.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMetadataField
	Inherits IBusinessObject

#Region " Properties "
    ''' <summary>
    ''' WebMetadataTableId ties the field to the IWebMetadataTable with the same id.
    ''' </summary>
    Property WebMetadataTableId() As Long
    Property WebMetadataObjectName() As String
	Property ControlTypeCode() As ICode
	Property ControlTypeCodeString() As String
	Property ColumnName() As String
	Property RequiredFlag() As Boolean
	Property MaxLength() As Long
	Property ValidationScript() As String
	Property ValidationMessage() As String
	Property DatatypeCode() As ICode
	Property DatatypeCodeString() As String
	Property RequiredFieldMessage() As String
	Property ListSql() As String
	''' <summary>
	''' Audit and concurrency members are read-only and cannot be set through this interface.
	''' </summary>
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As Date
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property WidgetId() As Long
#End Region

End Interface

End Namespace
