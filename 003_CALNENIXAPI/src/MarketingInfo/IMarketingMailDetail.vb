' Declares one mailing detail row tying a key code, market code and list code to a ProspectId and
' a MasterCustomerId/SubCustomerId pair. It also records a contact method and a contacted flag. A
' typed collection alongside it is filled by a single Long detail id.
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Core
Namespace MarketingInfo
Public Interface IMarketingMailDetail
	Inherits CALNENIX.API.Core.IBusinessObject

	Property MarketingMailDetailId() As Long
	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property KeyCode() As String
	Property MarketCode() As ICode
	Property MarketCodeString() As String
	''' <summary>
	''' ListCode is an ICode with a String counterpart here, whereas the list entry interface
	''' declares ListCode as a plain String.
	''' </summary>
	Property ListCode() As ICode
	Property ListCodeString() As String
	Property ProspectId() As String
	Property MasterCustomerId() As String
	Property SubCustomerId() As Integer
	Property ContactMethodCode() As ICode
	Property ContactMethodCodeString() As String
	Property ContactedFlag() As Boolean
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	''' <summary>
	''' Broadcast communication details can only be read through this property.
	''' </summary>
	ReadOnly Property ApplicationBroadcastCommunicationDetails() As IApplicationBroadcastCommunicationDetails
End Interface

Public Interface IMarketingMailDetails
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMailDetail
	Function CreateNew() As IMarketingMailDetail
	Function AddNew() As IMarketingMailDetail
	Function Add(ByVal Item As IMarketingMailDetail) As Integer
	Sub Remove(ByVal Item As IMarketingMailDetail)
	Sub Fill(ByVal MarketingMailDetailId As Long)
End Interface
End Namespace
