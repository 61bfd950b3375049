' Declares a staff assignment to a call submission type, and a collection of such assignments. A
' staff entry names a person by MasterCustomerId with SubCustomerId and gives a role code as an
' ICode and a String. It also holds active and administrator flags and an e-mail address, and
' exposes the person through the read-only CustomerInfo.
Imports CALNENIX.API.Core
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeStaff
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeStaffId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property AbstractCallCode As String
		Property SubmissionTypeCode As String
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
		Property StaffRoleCode As CALNENIX.API.Core.ICode
		Property StaffRoleCodeString As String
		Property ActiveFlag As Boolean
		Property AdministratorFlag As Boolean
		Property EmailAddress As String
		Property Comments As String
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property AddedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ConcurrencyId As Long
	ReadOnly Property CustomerInfo As CALNENIX.API.CustomerInfo.ICustomer

End Interface
Public Interface IAbstractCallSubmissionTypeStaffs
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeStaff
Function CreateNew() As IAbstractCallSubmissionTypeStaff
Function AddNew() As IAbstractCallSubmissionTypeStaff
Function Add(Item As IAbstractCallSubmissionTypeStaff) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeStaff)
''' <summary>
''' Takes only the staff id, not the call key or the person key.
''' </summary>
Sub Fill(AbstractCallSubmissionTypeStaffId As Long)
End Interface
End Namespace
