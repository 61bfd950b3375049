Imports System.Data.SqlClient
Imports CALNENIX.API.Core
Namespace ApplicationInfo
	''' <summary>
	''' The Application Code Setup class manages the Business Card Information.
	''' </summary>
	Public Interface IApplicationBusinessCardSetup

		Inherits IBusinessObject
		''' <summary>
		''' Gets or sets the Organization Unit Id property
		''' </summary>
		''' <value>
		''' Organization Unit value for BusinessCardSetup
		''' </value>
		''' <returns>
		''' Organization Unit value for BusinessCardSetup
		''' </returns>
		Property OrganizationUnitId As String

		''' <summary>
		''' Gets or sets the Organization Id property
		''' </summary>
		''' <value>
		''' Organization Id value for BusinessCardSetup
		''' </value>
		''' <returns>
		''' Organization Id value BusinessCardSetup
		''' </returns>
		Property OrganizationId As String


		''' <summary>
		''' Gets or sets the Message Font property
		''' </summary>
		''' <value>
		''' Message Font value
		''' </value>
		''' <returns>
		''' Message Font value
		''' </returns>
		Property MessageFont As String

		''' <summary>
		''' Gets or sets the Message Font Size property
		''' </summary>
		''' <value>
		''' Message Font Size value
		''' </value>
		''' <returns>
		''' Message Font Size value
		''' </returns>
		Property MessageFontSize As Integer

		''' <summary>
		''' Gets or sets the Message Font Color property
		''' </summary>
		''' <value>
		''' Message Font Color value
		''' </value>
		''' <returns>
		''' Message Font Color value
		''' </returns>
		Property MessageFontColor As Long

		''' <summary>
		''' Gets or sets the Message Bold property
		''' </summary>
		''' <value>
		''' Message Bold value
		''' </value>
		''' <returns>
		''' Message Bold value
		''' </returns>
		Property MessageBoldFlag As Boolean

		''' <summary>
		''' Gets or sets the Message Italic property
		''' </summary>
		''' <value>
		''' Message Italic value
		''' </value>
		''' <returns>
		''' Message Italic value
		''' </returns>
		Property MessageItalicFlag As Boolean



		''' <summary>
		''' Gets or sets the Address Font property
		''' </summary>
		''' <value>
		''' Address Font value
		''' </value>
		''' <returns>
		''' Address Font value
		''' </returns>
		Property AddressFont As String

		''' <summary>
		''' Gets or sets the Address Font Size property
		''' </summary>
		''' <value>
		''' Address Font Size value
		''' </value>
		''' <returns>
		''' Address Font Size value
		''' </returns>
		Property AddressFontSize As Integer

		''' <summary>
		''' Gets or sets the Address Font Color property
		''' </summary>
		''' <value>
		''' Address Font Color value
		''' </value>
		''' <returns>
		''' Address Font Color value
		''' </returns>
		Property AddressFontColor As Long

		''' <summary>
		''' Gets or sets the Address Bold property
		''' </summary>
		''' <value>
		''' Address Bold value
		''' </value>
		''' <returns>
		''' Address Bold value
		''' </returns>
		Property AddressBoldFlag As Boolean

		''' <summary>
		''' Gets or sets the Address Italic property
		''' </summary>
		''' <value>
		''' Address Italic value
		''' </value>
		''' <returns>
		''' Address Italic value
		''' </returns>
		Property AddressItalicFlag As Boolean


		''' <summary>
		''' Gets or sets the Phone Font property
		''' </summary>
		''' <value>
		''' Phone Font value
		''' </value>
		''' <returns>
		''' Phone Font value
		''' </returns>
		Property PhoneFont As String

		''' <summary>
		''' Gets or sets the Phone Font Size property
		''' </summary>
		''' <value>
		''' Phone Font Size value
		''' </value>
		''' <returns>
		''' Phone Font Size value
		''' </returns>
		Property PhoneFontSize As Integer

		''' <summary>
		''' Gets or sets the Phone Font Color property
		''' </summary>
		''' <value>
		''' Phone Font Color value
		''' </value>
		''' <returns>
		''' Phone Font Color value
		''' </returns>
		Property PhoneFontColor As Long

		''' <summary>
		''' Gets or sets the Phone Bold property
		''' </summary>
		''' <value>
		''' Phone Bold value
		''' </value>
		''' <returns>
		''' Phone Bold value
		''' </returns>
		Property PhoneBoldFlag As Boolean

		''' <summary>
		''' Gets or sets the Phone Italic property
		''' </summary>
		''' <value>
		''' Phone Italic value
		''' </value>
		''' <returns>
		''' Phone Italic value
		''' </returns>
		Property PhoneItalicFlag As Boolean

		''' <summary>
		''' Gets the user id that added the Business Card record
		''' </summary>
		ReadOnly Property AddedBy As String

		''' <summary>
		''' Gets the system datestamp when the Business Card record was added 
		''' </summary>
		ReadOnly Property AddedOn As Date

		''' <summary>
		''' Gets the user id that last modified the Business Card record
		''' </summary>
		ReadOnly Property ChangedBy As String

		''' <summary>
		''' Gets the system datestamp when the Business Card record was last modified
		''' </summary>
		ReadOnly Property ChangedOn As Date

		''' <summary>
		''' Gets the concurrency id.
		''' </summary>
		ReadOnly Property ConcurrencyId As Long

		''' <summary>
		''' Gets or sets the Include Associates Flag value.
		''' </summary>
		''' <value>
		''' True for Include Associates False to Exclude Associates.
		''' </value>
		''' <returns>
		''' True or False 
		''' </returns>
		Property IncludeAssociatesFlag As Boolean

		''' <summary>
		''' Gets or sets the Include Subsidiaries property
		''' </summary>
		''' <value>
		''' Include Subsidiaries value
		''' </value>
		Property IncludeSubsidiariesFlag As Boolean


		''' <summary>
		''' Gets or sets the Expired Member Flag value.
		''' </summary>
		''' <value>
		''' True or False
		''' </value>
		''' <returns>
		''' True or False
		''' </returns>
		Property ExpiredMemberFlag As Boolean
	End Interface
End Namespace
