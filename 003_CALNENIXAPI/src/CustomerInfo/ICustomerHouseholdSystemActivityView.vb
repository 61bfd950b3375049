' Declares a read-only row of system activity for a household member: organization, customer and
' household ids, the member's name, the activity date, a coded activity, subcode and subsystem,
' the activity text, ship-to and bill-to flags, and references to a sent notification message.
Imports CALNENIX.API.Core

Namespace CustomerInfo

	Public Interface ICustomerHouseholdSystemActivityView
		Inherits IBusinessObject

		ReadOnly Property OrganizationId As String
		ReadOnly Property OrganizationUnitId As String
		ReadOnly Property MasterCustomerId As String
		ReadOnly Property SubCustomerId As String
		ReadOnly Property CustomerHouseholdId As String
		ReadOnly Property CustomerActivityId As String
		ReadOnly Property LastFirstName As String
		ReadOnly Property ActivityDate As Date
		''' <summary>
		''' ActivityCode, ActivitySubcode and Subsystem each have a String twin. The twin for
		''' Subsystem comes later, as SubsystemString.
		''' </summary>
		ReadOnly Property ActivityCode As ICode
		ReadOnly Property ActivityCodeString As String
		ReadOnly Property ActivitySubcode As ICode
		ReadOnly Property ActivitySubcodeString As String

		''' <summary>
		''' Type of functional area in which the activity occurred
		''' </summary>
		ReadOnly Property Subsystem As ICode

		''' <summary>
		''' Text description of the activity
		''' </summary>
		''' <returns>Alphanumeric</returns>
		ReadOnly Property ActivityText As String

		ReadOnly Property ShipToFlag As Boolean
		ReadOnly Property BillToFlag As Boolean

		ReadOnly Property SubsystemString As String
		''' <summary>
		''' ActivityMessageId is an Integer and NTSSentMessageUniqueID is a String. Both sit
		''' alongside NotificationSentMessage, which returns an object.
		''' </summary>
		ReadOnly Property ActivityMessageId As Integer
		ReadOnly Property NTSSentMessageUniqueID As String
		ReadOnly Property NotificationSentMessage As CALNENIX.API.NotificationServiceInfo.INotificationserviceNotificationSentMessage
		ReadOnly Property MKT800EmailMessageCode As String
		ReadOnly Property KeyCode As String

	End Interface

End Namespace
