' Settable web metadata table record covering page, table name and alias, priority, SQL query and
' active flag, with read-only audit data.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMetadataTable
	Inherits IBusinessObject

#Region " Properties "
    Property WebMetadataTableId() As Long
    Property WebPageName() As String
    Property TableName() As String
    Property TableAlias() As String
    Property PrioritySequence() As Integer
    Property SqlQuery() As String
    Property ActiveFlag() As Boolean
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As Date
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' Fields is the table's child list of field records and is itself read-only.
    ''' </summary>
    ReadOnly Property Fields() As IWebMetadataFields
#End Region

End Interface

End Namespace
