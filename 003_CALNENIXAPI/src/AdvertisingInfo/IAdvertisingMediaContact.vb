Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace AdvertisingInfo

	''' <summary>
	''' The Advertising Media Contact class handles all data access for Advertising Media Contacts.
	''' </summary>
	Public Interface IAdvertisingMediaContact
		Inherits IBusinessObject
		''' <summary>
		''' Gets or sets the Media Contact Id property
		''' </summary>
		''' <value>
		''' Media Contact Id value
		''' </value>
		''' <returns>
		''' Media Contact Id value
		''' </returns>
		Property MediaContactId As Long
		''' <summary>
		''' Gets or sets the Organization Id property
		''' </summary>
		''' <value>
		''' Organization Id value
		''' </value>
		''' <returns>
		''' Organization Id value
		''' </returns>
		Property OrganizationId As String

		''' <summary>
		''' Gets or sets the Organization Unit Id property
		''' </summary>
		''' <value>
		''' Organization Unit Id value
		''' </value>
		''' <returns>
		''' Organization Unit Id value
		''' </returns>
		Property OrganizationUnitId As String
		''' <summary>
		''' Gets or sets the Contact Type Code object property
		''' </summary>
		''' <value>
		''' Contact Type Code value
		''' </value>
		''' <returns>
		''' Contact Type Code value
		''' </returns>
		Property ContactTypeCode As ICode

		''' <summary>
		''' Gets or sets the contact type code string value associated with the AdvertisingMediaContact.
		''' </summary>
		''' <value>
		''' Contact Type Code string value
		''' </value>
		''' <returns>
		''' Contact Type Code string value
		''' </returns>
		Property ContactTypeCodeString As String

		''' <summary>
		''' Gets or sets the Contact Name for the Advertising Media Contact.
		''' </summary>
		''' <value>
		''' string value
		''' </value>
		''' <returns>
		''' string value
		''' </returns>
		Property ContactName As String

		''' <summary>
		''' Gets or sets the Contact Title for the Advertising Media Contact.
		''' </summary>
		''' <value>
		''' string value
		''' </value>
		''' <returns>
		''' string value
		''' </returns>
		Property ContactTitle As String

		''' <summary>
		''' Gets or sets the Contact Company for the Advertising Media Contact.
		''' </summary>
		''' <value>
		''' string value
		''' </value>
		''' <returns>
		''' string value
		''' </returns>
		Property ContactCompany As String

		''' <summary>
		''' Gets or sets the Contact Phone for the Advertising Media Contact.
		''' </summary>
		''' <value>
		''' string value
		''' </value>
		''' <returns>
		''' string value
		''' </returns>
		Property ContactPhone As String

		''' <summary>
		''' Gets or sets the Contact Fax for the Advertising Media Contact.
		''' </summary>
		''' <value>
		''' string value
		''' </value>
		''' <returns>
		''' string value
		''' </returns>
		Property ContactFax As String

		''' <summary>
		''' Gets or sets the Contact Email Address for the Advertising Media Contact.
		''' </summary>
		''' <value>
		''' string value
		''' </value>
		''' <returns>
		''' string value
		''' </returns>
		Property ContactEmailAddress As String

		''' <summary>
		''' Gets the user id that added the AdvertisingMediaContact record
		''' </summary>
		ReadOnly Property AddedBy As String

		''' <summary>
		''' Gets the system datestamp when the AdvertisingMediaContact record was added 
		''' </summary>
		ReadOnly Property AddedOn As Date

		''' <summary>
		''' Gets the user id that last modified the AdvertisingMediaContact record
		''' </summary>
		ReadOnly Property ChangedBy As String

		''' <summary>
		''' Gets the system datestamp when the AdvertisingMediaContact record was last modified
		''' </summary>
		ReadOnly Property ChangedOn As Date

		''' <summary>
		''' Gets the concurrency id.
		''' </summary>
		ReadOnly Property ConcurrencyId As Long
		''' <summary>
		''' Gets or sets the Media code property
		''' </summary>
		''' <value>
		''' Media code value
		''' </value>
		''' <returns>
		''' Media code value
		''' </returns>
		Property MediaCode As String

	End Interface

End Namespace
