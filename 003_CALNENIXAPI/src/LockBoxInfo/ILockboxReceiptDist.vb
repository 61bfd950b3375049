' Declares the contract for a receipt distribution record and its typed collection, with no
' implementation shown here. Each record names its batch, file, bank sequence, order line,
' organization and unit. The collection's Fill takes those same seven values, in the order the
' properties are declared.
Namespace LockBoxInfo
Public Interface ILockBoxReceiptDist
	Inherits CALNENIX.API.Core.IBusinessObject

	Property Batch() As String
	Property FileId() As Long
	Property BankSeq() As Integer
	Property OrderNumber() As String
	Property OrderLineNumber() As Integer
	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property ReceiptAmount() As Decimal
	Property ReceiptNumber() As Long
	''' <summary>
	''' AddedOn and the other audit fields, including ConcurrencyId and LineBalance, are get-only
	''' here. Callers of this interface can read them but cannot assign them.
	''' </summary>
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	ReadOnly Property AddedBy() As String
	Property ActualReceiptAmount() As Decimal
	ReadOnly Property LineBalance() As Decimal
End Interface

Public Interface ILockBoxReceiptDists
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxReceiptDist
	Function CreateNew() As ILockBoxReceiptDist
	Function AddNew() As ILockBoxReceiptDist
	Function Add(ByVal Item As ILockBoxReceiptDist) As Integer
	Sub Remove(ByVal Item As ILockBoxReceiptDist)
	Sub Fill(ByVal Batch As String, ByVal FileId As Long, ByVal BankSeq As Integer, ByVal OrderNumber As String, ByVal OrderLineNumber As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
