' Queued resend of a notification message, identified by a read-only ResendId and linked to a
' message id and a notification id. It holds the email address, subject, text, an attachments
' string and a processed flag.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface INotifyResendChronicle
	Inherits IBusinessObject

		ReadOnly Property ResendId() As Long
		Property MessageId() As Long
		Property NotificationId() As Long
		Property EmailAddress() As String
		Property MessageSubject() As String
		Property MessageText() As String
		Property ProcessedFlag() As Boolean
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		''' <summary>
		''' ConcurrencyId is a String here, unlike the Long used by the other records in this
		''' namespace.
		''' </summary>
		ReadOnly Property ConcurrencyId() As String
		Property Attachments() As String

	End Interface 


End Namespace 
