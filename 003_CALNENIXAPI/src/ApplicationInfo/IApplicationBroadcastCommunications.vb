' Declares the typed collection of broadcast communication headers.
Namespace ApplicationInfo
	Public Interface IApplicationBroadcastCommunications
		Inherits Core.IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationBroadcastCommunication

		Function CreateNew() As IApplicationBroadcastCommunication

		Function AddNew() As IApplicationBroadcastCommunication

		Function Add(ByVal Item As IApplicationBroadcastCommunication) As Integer

		Sub Remove(ByVal Item As IApplicationBroadcastCommunication)
		''' <summary>
		''' Fill takes only the header id, a Long; the detail collection's Fill needs a detail
		''' sequence as well.
		''' </summary>
		Sub Fill(ByVal ApplicationBroadcastCommunicationId As Long)
	End Interface
End Namespace
