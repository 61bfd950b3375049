Namespace ApplicationInfo
	''' <summary>
	''' Security rows for application codes. Fill takes six Strings matching the properties each
	''' IApplicationCodeSecurity exposes, from Subsystem through UserGroup.
	''' </summary>
	Public Interface IApplicationCodeSecurities
		Inherits Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationCodeSecurity
		Function CreateNew() As IApplicationCodeSecurity
		Function AddNew() As IApplicationCodeSecurity
		Function Add(ByVal Item As IApplicationCodeSecurity) As Integer
		Sub Remove(ByVal Item As IApplicationCodeSecurity)
		''' <summary>
		''' Fills the collection
		''' </summary>
		''' <param name="Subsystem">String subsystem to fill by.</param>
		''' <param name="Type">String type to fill by.</param>
		''' <param name="Code">String code to fill by.</param>
		''' <param name="OrganizationId">String organization id to fill by.</param>
		''' <param name="OrganizationUnitId">String organization unit id to fill by.</param>
		''' <param name="UserGroup">String user group to fill by.</param>
		Sub Fill(ByVal Subsystem As String,
						 ByVal Type As String,
						 ByVal Code As String,
						 ByVal OrganizationId As String,
						 ByVal OrganizationUnitId As String,
						 ByVal UserGroup As String)
	End Interface
End Namespace
