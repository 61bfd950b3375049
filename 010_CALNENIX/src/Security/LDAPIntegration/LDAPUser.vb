' Carries an LDAP user's ID, name, email and fax. The values can be set only through the
' four-argument constructor, and the parameterless constructor leaves all four Nothing.
Namespace Security.LDAPIntegration

	<Serializable()> _
	Public Class LDAPUser

		Public Sub New()
		End Sub

		Public Sub New(ByVal UserID As String, ByVal Name As String, ByVal Email As String, ByVal Fax As String)
			_UserID = UserID
			_Name = Name
			_Email = Email
			_Fax = Fax
		End Sub

		Private _UserID As String
		Public ReadOnly Property UserID As String
			Get
				Return _UserID
			End Get
		End Property

		Private _Name As String
		Public ReadOnly Property Name As String
			Get
				Return _Name
			End Get
		End Property

		Private _Email As String
		Public ReadOnly Property Email As String
			Get
				Return _Email
			End Get
		End Property

		Private _Fax As String
		Public ReadOnly Property Fax As String
			Get
				Return _Fax
			End Get
		End Property

	End Class

End Namespace
