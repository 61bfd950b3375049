' Declares broadcast settings for a mailing key code. These cover billing code, start dates, fax
' cover sheet and global header, five numbered from and five numbered to fax fields, several file
' name strings, and an application broadcast communication id. The typed collection is filled by
' organization, unit and key code. DefaultFaxCoverSheetGlobalHeader is its only method.
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Core
Namespace MarketingInfo
Public Interface IMarketingMailBroadcast
	Inherits CALNENIX.API.Core.IBusinessObject

	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property KeyCode() As String
	Property BroadcastBillingCode() As String
	Property BroadcastStartdate() As DateTime
	Property AltFaxFile() As String
	Property FaxCoverSheet() As String
	Property FaxCoverSheetCode() As ICode
	Property FaxCoverSheetCodeString() As String
	Property FaxGlobalHeader() As String
	''' <summary>
	''' Fax from and to fields are numbered 1 to 5 as plain strings. Each number also has an API
	''' property name pair declared further down.
	''' </summary>
	Property FaxFromField1() As String
	Property FaxFromField2() As String
	Property FaxFromField3() As String
	Property FaxFromField4() As String
	Property FaxFromField5() As String
	Property FaxToField1() As String
	Property FaxToField2() As String
	Property FaxToField3() As String
	Property FaxToField4() As String
	Property FaxToField5() As String
	Property VoicemailStartdate() As DateTime
	Property RecipientstimezoneFlag() As Boolean
	Property WaveLiveFile() As String
	Property TtstLiveFile() As String
	Property TtstVoicemailFile() As String
	Property AttachWaveFile() As String
	''' <summary>
	''' The audit fields are get-only here, as in the other records.
	''' </summary>
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	Property WaveVoicemailFile() As String
	''' <summary>
	''' ApplicationBroadcastCommunicationId is a settable Long rather than a get-only object link.
	''' </summary>
	Property ApplicationBroadcastCommunicationId() As Long
	''' <summary>
	''' From names are declared in order 1 to 5, but to names run from 5 down to 1. Member order in
	''' an interface does not affect callers, who bind by name.
	''' </summary>
	Property FaxFromAPIPropertyName1() As ICode
	Property FaxFromAPIPropertyName1String() As String
	Property FaxFromAPIPropertyName2() As ICode
	Property FaxFromAPIPropertyName2String() As String
	Property FaxFromAPIPropertyName3() As ICode
	Property FaxFromAPIPropertyName3String() As String
	Property FaxFromAPIPropertyName4() As ICode
	Property FaxFromAPIPropertyName4String() As String
	Property FaxFromAPIPropertyName5() As ICode
	Property FaxFromAPIPropertyName5String() As String
	Property FaxToAPIPropertyName5() As ICode
	Property FaxToAPIPropertyName5String() As String
	Property FaxToAPIPropertyName4() As ICode
	Property FaxToAPIPropertyName4String() As String
	Property FaxToAPIPropertyName3() As ICode
	Property FaxToAPIPropertyName3String() As String
	Property FaxToAPIPropertyName2() As ICode
	Property FaxToAPIPropertyName2String() As String
	Property FaxToAPIPropertyName1() As ICode
	Property FaxToAPIPropertyName1String() As String
	Sub DefaultFaxCoverSheetGlobalHeader()

End Interface

Public Interface IMarketingMailBroadcasts
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMailBroadcast
	Function CreateNew() As IMarketingMailBroadcast
	Function AddNew() As IMarketingMailBroadcast
	Function Add(ByVal Item As IMarketingMailBroadcast) As Integer
	Sub Remove(ByVal Item As IMarketingMailBroadcast)
	Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal KeyCode As String)
End Interface
End Namespace
