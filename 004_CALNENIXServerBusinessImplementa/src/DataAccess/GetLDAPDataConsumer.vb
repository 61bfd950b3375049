' Looks up directory users for a request. The domain selects a configured LDAP server, and
' ProcessSync opens a connection with the caller's decrypted credentials. It then runs a subtree
' search under the requested OU with the escaped keyword, and GetLDAPUsers turns the entries into
' LDAPUser objects. When asked, it also reads the per-domain base DNs from the LDAPServers
' configuration section. Search failures do not propagate as exceptions; they become ErrorMessage
' text on the response, next to any users already read.
Imports System.DirectoryServices.Protocols
Imports System.Net
Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Common
Imports CALNENIX.Messaging
Imports CALNENIX.Security.LDAPIntegration
Imports CALNENIX.Server.BusinessMessages.DataAccess
Imports CALNENIX.Shared.EnterpriseLibrary.Channels

Namespace DataAccess

  ''' <summary>
  ''' Use to get ldap data from corporate ldap server
  ''' </summary>
  <Serializable>
  Public Class GetLDAPDataConsumer

    Implements ISynchronousMessageProcessor

#Region " Constants "
    Private Const ldapErrorInvalidCredentials As Integer = 49

#End Region

    ''' <summary>
    ''' Returns a GetLDAPDataResponse on every path. An empty or missing Domain yields only the
    ''' optional BaseDN map, and a domain with no configured server yields only an error message.
    ''' </summary>
    Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync

      Dim isActiveDirectory As Boolean
      Dim requestMsg As GetLDAPDataRequest
      Dim responseMsg As New GetLDAPDataResponse

      requestMsg = CType(message, GetLDAPDataRequest)

      If requestMsg.GetTargetOUs Then
        responseMsg.BaseDN = GetTargetOUsFromConfig()
      End If

      If Not String.IsNullOrEmpty(requestMsg.Domain) Then

        Dim configuredServer As LDAPServer = LDAPHelper.GetLDAPServer(requestMsg.Domain)

        If configuredServer IsNot Nothing Then

          Dim ldapConn As LdapConnection = Nothing

          Try

            ' Set before anything in the Try that can throw, so the LdapException handler can pick
            ' the Active Directory wording.
            isActiveDirectory = configuredServer.IsActiveDirectory

            ldapConn = New LdapConnection(New LdapDirectoryIdentifier(configuredServer.ServerName, configuredServer.Port))

            If configuredServer.UseSecureLDAP Then
              ldapConn.SessionOptions.SecureSocketLayer = True
            End If

            If configuredServer.UseBasicAuth Then
              ldapConn.AuthType = AuthType.Basic
            Else
              ldapConn.AuthType = AuthType.Negotiate
            End If

            If configuredServer.LDAPVersion > 0 Then
              ldapConn.SessionOptions.ProtocolVersion = configuredServer.LDAPVersion
            End If

            Dim pwd As String
            ' The password arrives TripleDES-encrypted in the request and is decrypted here, just
            ' before the bind.
            pwd = Common.Encryption.Decrypt(requestMsg.Password, Enumerations.Cryptography.EncyryptionAlgorithms.TripleDES)
            If configuredServer.IsActiveDirectory Then
              ' Active Directory binds pass the request domain as the credential domain; other
              ' servers get user name and password only.
              ldapConn.Credential = New NetworkCredential(requestMsg.UserName, pwd, requestMsg.Domain) 'Supply UserId, Password 
            Else
              ldapConn.Credential = New NetworkCredential(requestMsg.UserName, pwd)
            End If

            Dim filter As String
            ' The backslash is escaped first, because escaping it later would turn the escapes
            ' added for *, ( and ) into \5c2a and similar. For example, keyword a*b becomes a\2ab,
            ' which replaces {0} in the configured SearchFilter; a null keyword becomes an empty
            ' string.
            filter = String.Format(configuredServer.SearchFilter, If(requestMsg.Keyword, String.Empty).Replace("\", "\5c").Replace("*", "\2a").Replace("(", "\28").Replace(")", "\29").Replace(ChrW(0), "\00")) 'Build the filter dynamically based on what user input initially in GUI, the keyword escaped (RFC 4515) so it is matched literally
            Dim attributes As String
            attributes = $"{configuredServer.IDAttribute},cn,mail,facsimiletelephonenumber"
            ' Yields the ID attribute plus cn, mail and facsimiletelephonenumber, trimmed, with
            ' empty pieces dropped, so an empty IDAttribute leaves just the three fixed names.
            Dim attributesToReturn() As String = attributes.Split(New String() {","}, StringSplitOptions.RemoveEmptyEntries).Select(Function(p) p.Trim()).ToArray()

            'Send LDAP Request
            Dim search As New SearchRequest(requestMsg.TargetOU, filter, SearchScope.Subtree, attributesToReturn)

            'if have search limit size, then used it 
            If configuredServer.IsActiveDirectory AndAlso configuredServer.SearchSizeLimit > 0 Then
              ' The size limit applies only to Active Directory servers and only when positive;
              ' otherwise the server's own limit governs.
              search.SizeLimit = configuredServer.SearchSizeLimit
            End If

            responseMsg.Users = GetLDAPUsers(CType(ldapConn.SendRequest(search), SearchResponse))

          Catch ex As DirectoryOperationException

            If ex.Response IsNot Nothing Then
              ' The error response can still carry entries, so a search that stops early, as at a
              ' size limit, returns the users found together with the message.
              responseMsg.Users = GetLDAPUsers(CType(ex.Response, SearchResponse))
            End If

            responseMsg.ErrorMessage = ex.Message

          Catch ex As LdapException

            ' An empty description falls back to the generic credentials text, and an Active
            ' Directory description gets the administrator hint appended.
            Dim errorDescription = LDAPHelper.GetErrorDescription(ex.ServerErrorMessage, isActiveDirectory)

            If String.IsNullOrEmpty(errorDescription) Then
              responseMsg.ErrorMessage = "Invalid User ID or Password."
            Else
              responseMsg.ErrorMessage = errorDescription
              'for active directory bind error, then add contact admin to solve error. 
              If isActiveDirectory Then
                responseMsg.ErrorMessage = responseMsg.ErrorMessage & " Please contact your network administrator."
              End If
            End If

          Catch ex As Exception
            responseMsg.ErrorMessage = ex.Message
          Finally
            If ldapConn IsNot Nothing Then
              ldapConn.Dispose()
            End If
          End Try


        Else
          responseMsg.ErrorMessage = $"LDAP server not configured for domain {requestMsg.Domain}."
        End If

      End If


      Return responseMsg

    End Function

    ''' <summary>
    ''' Maps upper-cased Domain to BaseDN for each Server element that carries both attributes. When
    ''' a domain repeats, the first element wins, and a missing section gives an empty map.
    ''' </summary>
    Private Function GetTargetOUsFromConfig() As Dictionary(Of String, String)

      Dim targetOus As New Dictionary(Of String, String)

      Try

        Dim ldapServersNode As XmlNode = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetSection("LDAPServers")

        If ldapServersNode IsNot Nothing Then

          For Each serverNodeXmlElement As XmlElement In ldapServersNode.SelectNodes("./Server")
            If serverNodeXmlElement.HasAttribute("Domain") AndAlso serverNodeXmlElement.HasAttribute("BaseDN") Then
              If Not targetOus.ContainsKey(serverNodeXmlElement.Attributes("Domain").Value.ToUpper) Then
                targetOus.Add(serverNodeXmlElement.Attributes("Domain").Value.ToUpper, serverNodeXmlElement.Attributes("BaseDN").Value)
              End If
            End If
          Next

        End If

      Catch ex As Exception

        Throw ex

      End Try


      Return targetOus

    End Function

    ''' <summary>
    ''' Matches attribute names case-insensitively and takes only the first value, and only when it
    ''' is a non-empty string, so binary or empty values leave the field blank.
    ''' </summary>
    Private Function GetLDAPUsers(ByVal ldapResponse As SearchResponse) As List(Of LDAPUser)

      Dim _cn As String = String.Empty
      Dim _uid As String = String.Empty
      Dim _mail As String = String.Empty
      Dim _facsimileTelephoneNumber As String = String.Empty

      Dim userList As New List(Of LDAPUser)

      For Each searchEntry As SearchResultEntry In ldapResponse.Entries

        'Reset the attribute values for every entry in order to prevent failure if emails or common name is not returned
        _cn = String.Empty
        _uid = String.Empty
        _mail = String.Empty
        _facsimileTelephoneNumber = String.Empty

        For Each attr As DirectoryAttribute In searchEntry.Attributes.Values
          If attr.Count > 0 AndAlso TypeOf attr.Item(0) Is String AndAlso Not String.IsNullOrEmpty(CType(attr.Item(0), String)) Then
            If attr.Name.ToLower() = "cn" Then
              _cn = attr.Item(0).ToString()
            ElseIf attr.Name.ToLower() = "mail" Then
              _mail = attr.Item(0).ToString()
            ElseIf attr.Name.ToLower() = "facsimiletelephonenumber" Then
              _facsimileTelephoneNumber = attr.Item(0).ToString()
            Else
              ' Any attribute other than the three fixed ones is taken as the ID, since only
              ' IDAttribute is requested besides them. If IDAttribute is itself cn or mail, its
              ' value fills that field and the ID stays empty.
              _uid = attr.Item(0).ToString()
            End If
          End If
        Next

        userList.Add(New LDAPUser(_uid, _cn, _mail, _facsimileTelephoneNumber))
      Next

      Return userList

    End Function

  End Class
End Namespace
