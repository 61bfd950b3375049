' Alternate version of a notification's email and mobile content, identified by
' AlternateTemplateId and selected by organization, organization unit and TemplateKey. It has its
' own subject, body, addresses, header and footer ids and active flag. NotificationEvent links to
' the INotificationserviceNotification it belongs to.
Imports System
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo 
	
	Public Interface INotificationserviceNotificationAlternateTemplate
	Inherits IBusinessObject

		Property AlternateTemplateId() As Long
		''' <summary>
		''' OrganizationId and OrganizationUnitId are plain strings here, unlike the ICode pairs on
		''' the notification itself.
		''' </summary>
		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property TemplateKey() As String
		Property EmailSubject() As String
		Property EmailTemplateBody() As String
		Property EmailFromAddress() As String
		Property EmailCCAddress() As String
		Property EmailBccAddress() As String
		Property EmailReplyToAddress() As String
		Property ActiveFlag() As Boolean
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property NotificationEvent() As INotificationserviceNotification
		''' <summary>
		''' NotificationId appears here as an ICode plus string, although the notification's own
		''' NotificationId is a Long.
		''' </summary>
		Property NotificationId() As ICode
		Property NotificationIdString() As String
		Property EmailHeaderId() As ICode
		Property EmailHeaderIdString() As String
		Property EmailFooterId() As ICode
		Property EmailFooterIdString() As String
		Property MobileSubject() As String
		Property MobileTemplateBody() As String
		Property MobileActionLabel() As String
		Property MobileActionURL() As String

	End Interface 

End Namespace
