' Declares the typed collection of broadcast communication detail rows.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
	Public Interface IApplicationBroadcastCommunicationDetails
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationBroadcastCommunicationDetail

		Function CreateNew() As IApplicationBroadcastCommunicationDetail

		Function AddNew() As IApplicationBroadcastCommunicationDetail

		Function Add(ByVal Item As IApplicationBroadcastCommunicationDetail) As Integer

		Sub Remove(ByVal Item As IApplicationBroadcastCommunicationDetail)
		''' <summary>
		''' Fill takes the parent communication id and the detail sequence, the same two read-only
		''' Long properties that each detail row exposes.
		''' </summary>
		Sub Fill(ByVal ApplicationBroadcastCommunicationId As Long, ByVal ApplicationBroadcastCommunicationDetailSeq As Long)
	End Interface
End Namespace
