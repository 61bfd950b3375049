' Declares one area of expertise recorded for a person within an organization and unit, and a
' collection of such records. Expertise is described by a code, a subcode and a level code, each
' an ICode with a String twin, plus an active flag. The person is named by MasterCustomerId with
' SubCustomerId and can be reached through CustomerInfo.
Imports CALNENIX.API.Core
Namespace AbstractInfo
Public Interface IAbstractReviewerExpertise
Inherits CALNENIX.API.Core.IBusinessObject

	Property AbstractReviewerExpertiseId() As Long
	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property MasterCustomerId() As String
	Property SubCustomerId() As Integer
	Property ExpertiseCode() As CALNENIX.API.Core.ICode
		Property ExpertiseCodeString() As String
	Property ExpertiseSubcode() As CALNENIX.API.Core.ICode
		Property ExpertiseSubcodeString() As String
	Property ExpertiseLevelCode() As CALNENIX.API.Core.ICode
		Property ExpertiseLevelCodeString() As String
	Property Comments() As String
	Property ActiveFlag() As Boolean
	''' <summary>
	''' Date is the VB alias of System.DateTime, so these are the same type as the DateTime audit
	''' properties elsewhere.
	''' </summary>
	ReadOnly Property AddedOn() As Date
	ReadOnly Property AddedBy() As String
	ReadOnly Property ChangedOn() As Date
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ConcurrencyId() As Long
	ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer

End Interface

Public Interface IAbstractReviewerExpertiseList
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(nIndex As Integer) As IAbstractReviewerExpertise
	Function CreateNew() As IAbstractReviewerExpertise
	Function AddNew() As IAbstractReviewerExpertise
	Function Add(Item As IAbstractReviewerExpertise) As Integer
	Sub Remove(Item As IAbstractReviewerExpertise)
	Sub Fill(AbstractReviewerExpertiseId As Long)
End Interface
End Namespace
