' Business object naming a master table and a detail table with a caption; Moddoper is writable
' where sibling interfaces declare a read-only ChangedBy.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IAuditDetailTable
		Inherits IBusinessObject

		Property MasterTable() As String
		Property DetailTable() As String
		Property Caption() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		Property Moddoper() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
