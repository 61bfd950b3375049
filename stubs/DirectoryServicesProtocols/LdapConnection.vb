' Stand-in for System.DirectoryServices.Protocols (Microsoft's LDAP client), which Mono does not implement
' (its LdapConnection constructor throws NotImplementedException). Only the members the project calls are here;
' each hands on to Novell.Directory.Ldap, which ships with Mono.
'
' A directory such as Active Directory accepts a plain account name ("jdoe", "DOMAIN\jdoe", "jdoe@domain") at a
' simple bind; an OpenLDAP directory (slapd, standing in for it here) accepts only distinguished names. So a bind
' name that is not a DN is first looked up (anonymous search for (uid=name) under the directory's naming contexts)
' and the bind is made with the DN found; an unknown name fails like a wrong password (result code 49).
' Negotiate (SSPI) is not available off Windows: every AuthType binds with a simple bind.
Imports System.Net
Imports Novell.Directory.Ldap

Namespace System.DirectoryServices.Protocols

    Public Enum AuthType
        Anonymous = 0
        Basic = 1
        Negotiate = 2
        Ntlm = 3
        Digest = 4
        Sicily = 5
        Dpa = 6
        Msn = 7
        External = 8
        Kerberos = 9
    End Enum

    Public Enum SearchScope
        Base = 0
        OneLevel = 1
        Subtree = 2
    End Enum

    Public Class LdapDirectoryIdentifier
        Public Sub New(server As String, portNumber As Integer)
            Me.Server = server
            Me.PortNumber = portNumber
        End Sub
        Public ReadOnly Property Server As String
        Public ReadOnly Property PortNumber As Integer
    End Class

    Public Class LdapSessionOptions
        Public Property SecureSocketLayer As Boolean
        Public Property ProtocolVersion As Integer = 3
    End Class

    Public Class LdapConnection
        Implements IDisposable

        Private ReadOnly _identifier As LdapDirectoryIdentifier
        Private _connection As Novell.Directory.Ldap.LdapConnection
        Private _bound As Boolean

        Public Sub New(identifier As LdapDirectoryIdentifier)
            _identifier = identifier
        End Sub

        Public ReadOnly Property SessionOptions As New LdapSessionOptions()
        Public Property AuthType As AuthType = AuthType.Negotiate
        Public Property Credential As NetworkCredential

        ''' <summary>Binds with Credential (anonymously when there is none).</summary>
        Public Sub Bind()
            Try
                Dim conn As Novell.Directory.Ldap.LdapConnection = Connect()
                Dim name As String = Nothing
                Dim password As String = Nothing
                If Credential IsNot Nothing AndAlso AuthType <> AuthType.Anonymous Then
                    name = ResolveBindName(conn, Credential.UserName)
                    password = Credential.Password
                End If
                conn.Bind(SessionOptions.ProtocolVersion, name, password)
                _bound = True
            Catch ex As Novell.Directory.Ldap.LdapException
                Throw New LdapException(ex.ResultCode, ex.Message, ex.LdapErrorMessage)
            End Try
        End Sub

        ''' <summary>Runs a search (binding first, as the framework does); other requests are not used by the project.</summary>
        Public Function SendRequest(request As DirectoryRequest) As DirectoryResponse
            Dim search As SearchRequest = TryCast(request, SearchRequest)
            If search Is Nothing Then
                Throw New NotSupportedException(request.GetType().Name)
            End If
            If Not _bound Then
                Bind()
            End If
            Dim response As New SearchResponse()
            Try
                Dim cons As New LdapSearchConstraints()
                cons.MaxResults = search.SizeLimit
                Dim attrs As String() = If(search.Attributes.Count = 0, Nothing, search.Attributes.ToArray())
                Dim results As LdapSearchResults = _connection.Search(search.DistinguishedName, CInt(search.Scope), search.Filter, attrs, False, cons)
                While results.hasMore()
                    response.Add(ToEntry(results.next()))
                End While
            Catch ex As Novell.Directory.Ldap.LdapException When ex.ResultCode = Novell.Directory.Ldap.LdapException.SIZE_LIMIT_EXCEEDED
                Throw New DirectoryOperationException(response, ex.Message)
            Catch ex As Novell.Directory.Ldap.LdapException
                Throw New LdapException(ex.ResultCode, ex.Message, ex.LdapErrorMessage)
            End Try
            Return response
        End Function

        Private Function Connect() As Novell.Directory.Ldap.LdapConnection
            If _connection Is Nothing OrElse Not _connection.Connected Then
                _connection = New Novell.Directory.Ldap.LdapConnection()
                _connection.SecureSocketLayer = SessionOptions.SecureSocketLayer
                _connection.Connect(_identifier.Server, _identifier.PortNumber)
                _bound = False
            End If
            Return _connection
        End Function

        ''' <summary>Turns an account name into the entry's DN; a DN is returned as given.</summary>
        Private Shared Function ResolveBindName(conn As Novell.Directory.Ldap.LdapConnection, userName As String) As String
            If String.IsNullOrEmpty(userName) OrElse userName.Contains("=") Then
                Return userName
            End If
            Dim account As String = userName
            If account.Contains("\") Then
                account = account.Substring(account.LastIndexOf("\"c) + 1)
            ElseIf account.Contains("@") Then
                account = account.Substring(0, account.IndexOf("@"c))
            End If
            Dim filter As String = "(uid=" & EscapeFilterValue(account) & ")"
            Dim rootDse As LdapEntry = conn.Read("", New String() {"namingContexts"})
            Dim contexts As LdapAttribute = rootDse.getAttribute("namingContexts")
            If contexts IsNot Nothing Then
                For Each baseDn As String In contexts.StringValueArray
                    Dim results As LdapSearchResults = conn.Search(baseDn, Novell.Directory.Ldap.LdapConnection.SCOPE_SUB, filter, New String() {"1.1"}, False)
                    While results.hasMore()
                        Return results.next().DN
                    End While
                Next
            End If
            Throw New Novell.Directory.Ldap.LdapException("Invalid Credentials", Novell.Directory.Ldap.LdapException.INVALID_CREDENTIALS, Nothing)
        End Function

        Private Shared Function EscapeFilterValue(value As String) As String
            Return value.Replace("\", "\5c").Replace("*", "\2a").Replace("(", "\28").Replace(")", "\29").Replace(Chr(0), "\00")
        End Function

        Private Shared Function ToEntry(entry As LdapEntry) As SearchResultEntry
            Dim result As New SearchResultEntry(entry.DN)
            For Each attr As LdapAttribute In entry.getAttributeSet()
                Dim directoryAttribute As New DirectoryAttribute(attr.Name)
                For Each value As String In attr.StringValueArray
                    directoryAttribute.Add(value)
                Next
                result.Attributes(attr.Name) = directoryAttribute
            Next
            Return result
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If _connection IsNot Nothing AndAlso _connection.Connected Then
                _connection.Disconnect()
            End If
            _connection = Nothing
            GC.SuppressFinalize(Me)
        End Sub

        Protected Overrides Sub Finalize()
            Try
                If _connection IsNot Nothing AndAlso _connection.Connected Then
                    _connection.Disconnect()
                End If
            Catch
            End Try
            MyBase.Finalize()
        End Sub
    End Class

End Namespace
