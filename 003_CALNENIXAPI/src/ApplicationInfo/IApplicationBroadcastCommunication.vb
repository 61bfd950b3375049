' Declares a broadcast communication header with editable scope fields, read-only audit stamps,
' and two read-only child collections reached through it.
Imports CALNENIX.API.Core
Namespace ApplicationInfo
	Public Interface IApplicationBroadcastCommunication
		Inherits IBusinessObject
		Property ApplicationBroadcastCommunicationId As Long
		Property OrganizationId As String

		Property OrganizationUnitId As String

		Property SourceApplication As String

		Property TotalRecords As Long

		ReadOnly Property AddedBy As String

		ReadOnly Property AddedOn As Date

		ReadOnly Property ChangedBy As String

		ReadOnly Property ChangedOn As Date

		ReadOnly Property ConcurrencyId As Long
		Property Comment As String

		''' <summary>
		''' Detail rows also expose an ApplicationBroadcastCommunicationId of the same Long type.
		''' </summary>
		ReadOnly Property Details As IApplicationBroadcastCommunicationDetails
		ReadOnly Property MarketingMailBroadcasts As MarketingInfo.IMarketingMailBroadcasts

	End Interface
End Namespace
