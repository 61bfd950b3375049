' Declares collection contracts for submission types and for calls. Each offers an integer
' indexer, CreateNew, AddNew, an Add that returns an Integer, Remove, and a Fill keyed by strings.
Imports CALNENIX.API.Core
Imports CALNENIX.API.AbstractInfo
Imports CALNENIX.Shared.Common
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypes
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionType
Function CreateNew() As IAbstractCallSubmissionType
Function AddNew() As IAbstractCallSubmissionType
Function Add(Item As IAbstractCallSubmissionType) As Integer
Sub Remove(Item As IAbstractCallSubmissionType)
''' <summary>
''' Takes the same three leading strings as IAbstractCalls.Fill, in the same order, and adds
''' SubmissionTypeCode as a fourth key.
''' </summary>
Sub Fill(OrganizationId As String,OrganizationUnitId As String,AbstractCallCode As String,SubmissionTypeCode As String)
End Interface
Public Interface IAbstractCalls
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(nIndex As Integer) As IAbstractCall
	Function CreateNew() As IAbstractCall
	Function AddNew() As IAbstractCall
	Function Add(Item As IAbstractCall) As Integer
	Sub Remove(Item As IAbstractCall)
	Sub Fill(OrganizationId As String, OrganizationUnitId As String, AbstractCallCode As String)
End Interface
End Namespace
