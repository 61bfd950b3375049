Imports System.Runtime.InteropServices
Imports System.Security.Principal

Namespace WindowsSecurityIntegration

  ''' <summary>
  ''' Logs a Windows account on with its password and impersonates it. Off Windows, where the
  ''' Windows logon API is missing, the password is checked against the domain's directory.
  ''' </summary>
  Public NotInheritable Class LogonUtility

    Private Const LOGON32_LOGON_NETWORK As Integer = 3
    Private Const LOGON32_PROVIDER_DEFAULT As Integer = 0

    <DllImport("advapi32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function LogonUser(ByVal lpszUsername As String, ByVal lpszDomain As String, ByVal lpszPassword As String,
                                      ByVal dwLogonType As Integer, ByVal dwLogonProvider As Integer, ByRef phToken As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", SetLastError:=True)>
    Private Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' userName is "DOMAIN\user" or "user". The caller must Undo the returned context.
    ''' </summary>
    Public Shared Function ImpersonateUser(ByVal userName As String, ByVal password As String) As WindowsImpersonationContext
      Dim domain As String = "."
      Dim account As String = userName
      If userName.Contains("\") Then
        domain = userName.Substring(0, userName.IndexOf("\"c))
        account = userName.Substring(userName.IndexOf("\"c) + 1)
      End If

      ' Off Windows the domain controller is the directory configured for the domain in
      ' LDAPServers: a bind with the account's password checks it.
      If System.Environment.OSVersion.Platform <> PlatformID.Win32NT Then
        Dim server = CALNENIX.Security.LDAPIntegration.LDAPHelper.GetLDAPServer(domain)
        If server Is Nothing Then Throw New CALNENIX.Security.InvalidLoginException(String.Format("No domain controller is configured for domain {0}.", domain))
        If String.IsNullOrEmpty(password) Then Throw New CALNENIX.Security.InvalidPasswordException("Password appears to be incorrect.")
        Using connection As New System.DirectoryServices.Protocols.LdapConnection(New System.DirectoryServices.Protocols.LdapDirectoryIdentifier(server.ServerName, server.Port))
        connection.SessionOptions.SecureSocketLayer = server.UseSecureLDAP
        connection.AuthType = System.DirectoryServices.Protocols.AuthType.Basic
        connection.Credential = New System.Net.NetworkCredential(account, password, domain)
        connection.Bind()
        End Using
        Return WindowsIdentity.GetCurrent().Impersonate()
      End If

      Dim token As IntPtr = IntPtr.Zero
      If Not LogonUser(account, domain, password, LOGON32_LOGON_NETWORK, LOGON32_PROVIDER_DEFAULT, token) Then
        Throw New System.ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
      End If
      Try
        Return New WindowsIdentity(token).Impersonate()
      Finally
        CloseHandle(token)
      End Try
    End Function

    ' this class cannot be instantiated
    Private Sub New()
    End Sub

  End Class

End Namespace
