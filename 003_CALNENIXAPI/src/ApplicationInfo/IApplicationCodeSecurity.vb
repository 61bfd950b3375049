Imports CALNENIX.API.Core

Namespace ApplicationInfo
	''' <summary>
	''' The Application Code Security class holds the security settings of an application code.
	''' </summary>
	Public Interface IApplicationCodeSecurity
		Inherits IBusinessObject

		''' <summary>
		''' Subsystem and Type are plain Strings here, while Code is an ICode with CodeString as its
		''' text twin.
		''' </summary>
		Property Subsystem As String

		Property Type As String

		Property Code As ICode

		Property CodeString As String

		Property OrganizationId As String

		Property OrganizationUnitId As String

		''' <summary>
		''' UserGroup is the last of the six values IApplicationCodeSecurities.Fill selects by.
		''' </summary>
		Property UserGroup As String

		''' <summary>
		''' Gets the user id that added the ApplicationCodeSecurity record
		''' </summary>
		ReadOnly Property AddedBy As String

		''' <summary>
		''' Gets the system datestamp when the ApplicationCodeSecurity record was added 
		''' </summary>
		ReadOnly Property AddedOn As Date

		''' <summary>
		''' Gets the user id that last modified the ApplicationCodeSecurity record
		''' </summary>
		ReadOnly Property ChangedBy As String

		''' <summary>
		''' Gets the system datestamp when the ApplicationCodeSecurity record was last modified
		''' </summary>
		ReadOnly Property ChangedOn As Date

		''' <summary>
		''' Gets the concurrency id.
		''' </summary>
		ReadOnly Property ConcurrencyId As Long

	End Interface
End Namespace
