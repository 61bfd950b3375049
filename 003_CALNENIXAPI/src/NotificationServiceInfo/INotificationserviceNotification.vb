' Notification definition keyed by NotificationId. It combines run and cleanup intervals, email
' and mobile templates, stored-procedure hooks, activity and contact-tracking settings, and
' workflow options. Most coded settings appear as an ICode plus a matching String property. Child
' data is reached through read-only collections: Details, ProcessList, SentMessages,
' AlternateTemplates and WorkflowMetadataList.
Imports System
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo 
	
	Public Interface INotificationserviceNotification
	Inherits IBusinessObject

		Property NotificationId() As Long
		Property OrganizationId() As ICode
		Property OrganizationIdString() As String
		Property OrganizationUnitId() As ICode
		Property OrganizationUnitIdString() As String
		Property Subsystem() As ICode
		Property SubsystemString() As String
		Property NotificationName() As String
		Property NotificationDescription() As String
		''' <summary>
		''' The run interval is split into four Int32 parts, days through seconds. The cleanup
		''' interval below uses the same split.
		''' </summary>
		Property IntervalDays() As Int32
		Property IntervalHours() As Int32
		Property IntervalMinutes() As Int32
		Property IntervalSeconds() As Int32
		Property CleanupIntervalDays() As Int32
		Property CleanupIntervalHours() As Int32
		Property CleanupIntervalMinutes() As Int32
		Property CleanupIntervalSeconds() As Int32
		Property ActiveFlag() As Boolean
		Property ProcessRunningFlag() As Boolean
		Property EmailSubject() As String
		Property EmailTemplateBody() As String
		Property EmailFromAddress() As String
		Property EmailCCAddress() As String
		Property EmailBccAddress() As String
		Property EmailReplyToAddress() As String
		Property SaveCopyOfMessageFlag() As Boolean
		Property Lastrun() As DateTime
		''' <summary>
		''' SendHistoryStorageDays is an Int32 day count, kept separate from the cleanup interval
		''' parts.
		''' </summary>
		Property SendHistoryStorageDays() As Int32
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property Details() As INotificationserviceNotificationDetails
		Property TestModeFlag() As Boolean
		Property EmailHeaderId() As ICode
		Property EmailHeaderIdString() As String
		Property EmailFooterId() As ICode
		Property EmailFooterIdString() As String
		''' <summary>
		''' ServiceQueue, SpName, PostprocessSpname and CleanupSpname each pair an ICode with a
		''' String twin, like the header and footer ids above.
		''' </summary>
		Property ServiceQueue() As ICode
		Property ServiceQueueString() As String
		Property SpName() As ICode
		Property SpNameString() As String
		Property PostprocessSpname() As ICode
		Property PostprocessSpnameString() As String
		Property CleanupSpname() As ICode
		Property CleanupSpnameString() As String
		Property SingleOrgUnit() As Boolean
		ReadOnly Property ProcessList() As INotificationserviceNotificationProcessList
		ReadOnly Property SentMessages() As INotificationserviceNotificationSentMessages
		ReadOnly Property AlternateTemplates() As INotificationserviceNotificationAlternateTemplates
		''' <summary>
		''' Activity and contact-tracking settings for email come first, each with its own create
		''' flag. A Mobile-prefixed group further down holds the mobile settings.
		''' </summary>
		Property CreateActivityFlag() As Boolean
		Property NotificationActivityCode() As ICode
		Property NotificationActivityCodeString() As String
		Property NotificationActivitySubCode() As ICode
		Property NotificationActivitySubCodeString() As String
		Property CreateContactTrackingRecordFlag() As Boolean
		Property NotificationCallTopicCode() As ICode
		Property NotificationCallTopicCodeString() As String
		Property NotificationCallTopicSubcode() As ICode
		Property NotificationCallTopicSubcodeString() As String
		Property NotificationStaffAssigned() As ICode
		Property NotificationStaffAssignedString() As String
		Property NotificationCallTypeCode() As ICode
		Property NotificationCallTypeCodeString() As String
		Property NotificationResolvedFlag() As Boolean
		''' <summary>
		''' WorkflowMetadataList is read-only. WorkflowEnabled and WorkflowKey are the settable
		''' workflow fields.
		''' </summary>
		ReadOnly Property WorkflowMetadataList() As INotificationserviceNotificationWorkflowMetadatas
		Property WorkflowEnabled() As Boolean
		Property WorkflowKey() As String
		Property NotificationServiceTypeCode() As ICode
		Property NotificationServiceTypeCodeString() As String
		Property MobileSubject() As String
		Property MobileTemplateBody() As String
		Property MobileActionLabel() As String
		Property MobileActionURL() As String
		''' <summary>
		''' Mobile expiry is held here as a day count, while each
		''' INotificationserviceMobileNotificationMessage carries its own MessageExpirationDate.
		''' </summary>
		Property MobileMessageExpirtationDays() As Int32
		''' <summary>
		''' IsEmailNotification and IsMobileNotification have no setters, so callers can only read
		''' them, unlike NotificationServiceTypeCode.
		''' </summary>
		ReadOnly Property IsEmailNotification() As Boolean
		ReadOnly Property IsMobileNotification() As Boolean
		''' <summary>
		''' These Mobile-prefixed settings mirror the Notification-prefixed activity and
		''' contact-tracking group field for field. StaffAssigned and CallTypeCode appear in swapped
		''' order.
		''' </summary>
		Property MobileCreateActivityFlag() As Boolean
		Property MobileActivityCode() As ICode
		Property MobileActivityCodeString() As String
		Property MobileActivitySubCode() As ICode
		Property MobileActivitySubCodeString() As String
		Property MobileCreateContactTrackingFlag() As Boolean
		Property MobileCallTopicCode() As ICode
		Property MobileCallTopicCodeString() As String
		Property MobileCallTopicSubCode() As ICode
		Property MobileCallTopicSubCodeString() As String
		Property MobileCallTypeCode() As ICode
		Property MobileCallTypeCodeString() As String
		Property MobileStaffAssigned() As ICode
		Property MobileStaffAssignedString() As String
		Property MobileResolvedFlag() As Boolean


	End Interface 

End Namespace
