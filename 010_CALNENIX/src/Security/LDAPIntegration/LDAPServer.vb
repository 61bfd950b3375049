' Holds connection and search settings for one LDAP server, filled by LDAPHelper from a Server
' configuration element and cached per domain.
Namespace Security.LDAPIntegration

	<Serializable()> _
	Public Class LDAPServer

		Property Domain As String
		Property ServerName As String
		Property Port As Integer
		Property UseSecureLDAP As Boolean

		Property LDAPVersion As Integer

		Property UseBasicAuth As Boolean
		Property IsActiveDirectory As Boolean

		Property SearchFilter As String
		Property SearchSizeLimit As Integer

		Property IDAttribute As String

	End Class

End Namespace
