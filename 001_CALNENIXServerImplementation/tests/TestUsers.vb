Imports CALNENIX.Client.Implementation.Security.Authentication
Imports CALNENIX.Messaging.RemotingContext
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Transport.RemoteTransport
Imports Novell.Directory.Ldap

''' <summary>A seat provider for one login, as a client's login dialog would give it.</summary>
Public Class FixedSeatProvider
  Implements ISeatInformationProvider

  Private ReadOnly _login, _password As String

  Public Sub New(ByVal login As String, ByVal password As String)
    _login = login
    _password = password
  End Sub

  Public Function GetSeatInformation() As SeatInformation Implements ISeatInformationProvider.GetSeatInformation
    Return TestEnvironment.Seat(_login)
  End Function

  Public Function GetPassword() As String Implements ISeatInformationProvider.GetPassword
    Return _password
  End Function
End Class

''' <summary>
''' Users of the user database (on the SQL Server stand-in) and of the directory (slapd), made by the tests.
''' </summary>
Public Class Users
  Public Const Login As String = "jsmith", Password As String = "Secret1"

  ''' <summary>(Re)creates an active user with a default organisation and, when given, a password.</summary>
  Public Shared Sub Create(ByVal userId As String, ByVal password As String, Optional ByVal networkId As String = Nothing)
    Dim db = TestEnvironment.DatabaseName
    For Each table In New String() {"PSM_USER", "PSM_ORGUNIT_MEMBER", "PSM_USER_PASSWORD", "PSM_USER_LOGIN_HISTORY"}
      TestEnvironment.Sql(db, "DELETE FROM " & table & " WHERE USER_ID = @p0", userId)
    Next
    TestEnvironment.Sql(db, "INSERT INTO PSM_USER (USER_ID, NETWORK_ID, LANGUAGE_CODE, ACTIVE_FLAG) VALUES (@p0, @p1, @p2, @p3)", userId, networkId, "EN", "Y")
    TestEnvironment.Sql(db, "INSERT INTO PSM_ORGUNIT_MEMBER (USER_ID, ORG_ID, ORG_UNIT_ID, DEFAULT_FLAG) VALUES (@p0, @p1, @p2, @p3)", userId, "ORG1", "UNIT1", "Y")
    If password IsNot Nothing Then
      TestEnvironment.Sql(db, "INSERT INTO PSM_USER_PASSWORD (USER_ID, PASSWORD) VALUES (@p0, @p1)", userId,
                          PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, userId, password))
    End If
  End Sub

  ''' <summary>A client of its own (authentication proxy over remote delivery) signing in as the given user.</summary>
  Public Shared Function Client(ByVal login As String, ByVal password As String) As ClientSideAuthenticationProxy
    Dim context As New BaseRemotingContext()
    context.MessageProcessor = New RemoteClientDeliveryStrategy(TestEnvironment.ServerUri)
    context.Contexts(KnownRemotingContexts.ISeatInformationProvider) = New FixedSeatProvider(login, password)
    Return New ClientSideAuthenticationProxy(context)
  End Function

  ''' <summary>(Re)creates uid=..,ou=people,dc=example,dc=org in the directory (slapd.sh's manager account).</summary>
  Public Shared Sub CreateInDirectory(ByVal uid As String, ByVal password As String)
    Dim connection As New LdapConnection()
    connection.Connect("127.0.0.1", CInt(TestEnvironment.LdapPort))
    Try
      connection.Bind(3, "cn=admin,dc=example,dc=org", "secret")
      Dim dn = "uid=" & uid & ",ou=people,dc=example,dc=org"
      Try
        connection.Delete(dn)
      Catch ex As LdapException When ex.ResultCode = LdapException.NO_SUCH_OBJECT
      End Try
      Dim attributes As New LdapAttributeSet()
      attributes.Add(New LdapAttribute("objectClass", "inetOrgPerson"))
      attributes.Add(New LdapAttribute("uid", uid))
      attributes.Add(New LdapAttribute("cn", uid))
      attributes.Add(New LdapAttribute("sn", uid))
      attributes.Add(New LdapAttribute("userPassword", password))
      connection.Add(New LdapEntry(dn, attributes))
    Finally
      connection.Disconnect()
    End Try
  End Sub
End Class
