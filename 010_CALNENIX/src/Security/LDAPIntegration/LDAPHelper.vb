' Maps a user's domain to its LDAP server settings and turns LDAP bind error text into short
' messages. GetLDAPServer is the entry point: under one shared lock it checks a cache of servers,
' and on a miss it has IsLDAPDomain read the matching "Server" element from the "LDAPServers"
' configuration section and add it to the cache. GetErrorDescription works on its own and uses
' ParseHex to read the hex code inside Active Directory error text.
Imports System.Text.RegularExpressions
Imports CALNENIX.ApplicationSettings

Namespace Security.LDAPIntegration

	<Serializable()> _
	Public Class LDAPHelper

		' singleton
		Private Shared _Servers As Dictionary(Of String, LDAPServer) = Nothing
		Private Shared ReadOnly _ServersLock As New Object()

		''' <summary>
		''' Returns Nothing for a null or empty domain or one that has no configured server. A
		''' domain that is not found is not cached, so each lookup for it reads the configuration
		''' again.
		''' </summary>
		Public Shared Function GetLDAPServer(ByVal Domain As String) As LDAPServer

			If String.IsNullOrEmpty(Domain) Then 
				Return Nothing
			End If

			SyncLock _ServersLock

			If _Servers Is Nothing Then
				_Servers = New Dictionary(Of String, LDAPServer)
			End If

			' Upper-casing makes the cache key case-insensitive. IsLDAPDomain adds its entry under
			' this same key, so the re-check below finds it.
			Domain = Domain.ToUpper()

			If _Servers.ContainsKey(Domain) Then
				Return _Servers(Domain)
			Else
				If IsLDAPDomain(Domain) Then
					If _Servers.ContainsKey(Domain) Then
						Return _Servers(Domain)
					End If
				End If
			End If

			Return Nothing

			End SyncLock

		End Function

		''' <summary>
		''' Adds to _Servers without its own locking, so it relies on the caller holding
		''' _ServersLock. It also relies on the caller having checked for the key first, because
		''' Dictionary.Add throws on a duplicate.
		''' </summary>
		Private Shared Function IsLDAPDomain(ByVal UserDomain As String) As Boolean

			Dim section As System.Xml.XmlNode = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetSection("LDAPServers")

			Dim DomainName As String
			Dim element As System.Xml.XmlElement
			Dim s As LDAPServer

			' read configuration
			If section IsNot Nothing Then

				For Each element In section.SelectNodes("./Server")

					' domain name
					If Not element.HasAttribute("Domain") Then
						Throw New InvalidConfigurationException(String.Format("Domain not found for LDAP Server in configuration: {0}", element.OuterXml))
					End If

					' user domain
					DomainName = element.Attributes("Domain").Value

					' Domains are compared case-insensitively. The first matching element wins.
					If DomainName.ToLower() = UserDomain.ToLower() Then

						s = New LDAPServer

						' required attributes
						If Not element.HasAttribute("ServerName") Then
							Throw New InvalidConfigurationException(String.Format("Server Name not found for LDAP Server in configuration: {0}", element.OuterXml))
						End If

						If Not element.HasAttribute("Port") Then
							Throw New InvalidConfigurationException(String.Format("Port not found for LDAP Server in configuration: {0}", element.OuterXml))
						End If

						If Not element.HasAttribute("UseSecureLDAP") Then
							Throw New InvalidConfigurationException(String.Format("Use Secure LDAP not found for LDAP Server in configuration: {0}", element.OuterXml))
						End If

						If Not element.HasAttribute("SearchFilter") Then
							Throw New InvalidConfigurationException(String.Format("Search Filter not found for LDAP Server in configuration: {0}", element.OuterXml))
						End If

						If Not element.HasAttribute("IDAttribute") Then
							Throw New InvalidConfigurationException(String.Format("ID Attribute not found for LDAP Server in configuration: {0}", element.OuterXml))
						End If

						' get port
						If Not Integer.TryParse(element.Attributes("Port").Value, s.Port) Then
							Throw New InvalidConfigurationException(String.Format("Invalid value for port found for LDAP Server in configuration: {0}", element.OuterXml))
						End If

						' get name
						s.ServerName = element.Attributes("ServerName").Value

						' get secure flag
						s.UseSecureLDAP = element.Attributes("UseSecureLDAP").Value.ToLower() = "true"

						' get Version
						If element.HasAttribute("LDAPVersion") Then
							' The two optional numbers do not throw. Integer.TryParse writes 0
							' when the value does not parse.
							Integer.TryParse(element.Attributes("LDAPVersion").Value, s.LDAPVersion)
						End If

						' get search filter
						s.SearchFilter = element.Attributes("SearchFilter").Value

						' get searchSizeLimit [optional]
						If element.HasAttribute("SearchSizeLimit") Then
							Integer.TryParse(element.Attributes("SearchSizeLimit").Value, s.SearchSizeLimit)
						End If

						' get id attribute
						s.IDAttribute = element.Attributes("IDAttribute").Value

						' basic authentication
						If element.HasAttribute("UseBasicAuth") Then
							s.UseBasicAuth = element.Attributes("UseBasicAuth").Value.ToLower() = "true"
						End If

						' Active directory
						If element.HasAttribute("IsActiveDirectory") AndAlso element.Attributes("IsActiveDirectory").Value.ToLower() = "false" Then
							s.IsActiveDirectory = False
						Else
							s.IsActiveDirectory = True ' default
						End If

						_Servers.Add(UserDomain, s)

						Return True

					End If

				Next

			End If

			Return False

		End Function

		''' <summary>
		''' For Active Directory, only the known codes get a message. Unmatched text or an unknown
		''' code gives an empty string. For other servers the raw error is passed through unchanged.
		''' </summary>
		Public Shared Function GetErrorDescription(ByVal ServerError As String, ByVal IsActiveDirectory As Boolean) As String

			If Not String.IsNullOrEmpty(ServerError) Then

				If IsActiveDirectory Then

					' error message from AD servers
					Dim pattern As String = "(.*): LdapErr: (.*), comment: (.*), data (.*), (.*)"
					Dim result As Match = Regex.Match(ServerError, pattern, RegexOptions.IgnoreCase)

					' Group 4 is the text between "data " and the next ", ". For example,
					' "...comment: AcceptSecurityContext error, data 775, v1db1" gives "775",
					' which ParseHex reads as &H775, giving "User account locked."
					If result.Success AndAlso result.Groups.Count > 4 Then

						Dim intError As Integer = ParseHex(result.Groups(4).Value)

						Select Case intError

							Case &H525
								Return "User not found."

							Case &H530
								Return "Not permitted to logon at this time."

							Case &H531
								Return "Not permitted to logon at this workstation."

							Case &H532
								Return "Password expired."

							Case &H533
								Return "Account disabled."

							Case &H701
								Return "Account expired."

							Case &H773
								Return "User must reset password."

							Case &H775
								Return "User account locked."

							Case Else
								Return String.Empty

						End Select

					End If

				Else

					'return a description
					Return ServerError

				End If

			End If

			Return String.Empty

		End Function

		Private Shared Function ParseHex(s As String) As Integer

			Dim i As Integer

			' Reads the digits as hex without a prefix. Text that does not parse gives 0, which
			' matches no case above.
			If Integer.TryParse(s, Globalization.NumberStyles.HexNumber, Nothing, i) Then
				Return i
			Else
				Return 0
			End If
		End Function

	End Class

End Namespace
