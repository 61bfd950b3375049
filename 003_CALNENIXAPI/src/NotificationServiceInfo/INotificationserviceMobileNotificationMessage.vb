' One mobile notification message for a master/sub customer pair under a notification id. It holds
' title, URL, action label, text, message and expiration dates, viewed state and audit fields.
Imports System
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo 
	
	Public Interface INotificationserviceMobileNotificationMessage
	Inherits IBusinessObject

		Property MessageId() As Long
		Property NotificationId() As Long
		Property MasterCustomerId() As String
		Property SubCustomerId() As Int32
		Property MessageTitle() As String
		Property Url() As String
		Property MessageActionLabel() As String
		Property MessageText() As String
		Property MessageDate() As DateTime
		Property MessageExpirationDate() As DateTime
		''' <summary>
		''' MessageViewedFlag is a String, not a Boolean like the other flag properties here, so its
		''' state is read as text.
		''' </summary>
		Property MessageViewedFlag() As String
		Property MessageViewedDate() As DateTime
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long


	End Interface 

End Namespace
