' Business object pairing a table name with a detail table name and a caption, plus read-only
' audit stamps that include ChangedBy.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IAuditMasterDetailTable
		Inherits IBusinessObject

		Property TableName() As String
		Property DetailTable() As String
		Property Caption() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
