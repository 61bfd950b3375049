' Checks the directory lookup end to end against a local LDAP server that is seeded once per
' fixture through the ldapadd tool. Each test sends a GetLDAPDataRequest through
' TestEnvironment.Send, with the bind password TripleDES-encrypted by CALNENIX.Common.Encryption.
' It then checks the returned users, base DN map or error message.
Imports CALNENIX.Enumerations.Cryptography
Imports CALNENIX.Server.BusinessMessages.DataAccess

''' <summary>
''' Directory lookup against the slapd stand-in (stubs/DirectoryServicesProtocols/slapd.sh, port CALNENIX_LDAP_PORT).
''' </summary>
<TestFixture()> Public Class LdapTests

  <TestFixtureSetUp()> Public Sub AddPeople()
    Dim ldif = "dn: uid=alice,ou=people,dc=example,dc=org" & vbLf & "objectClass: inetOrgPerson" & vbLf & "uid: alice" & vbLf &
      "cn: Alice Archer" & vbLf & "sn: Archer" & vbLf & "mail: alice@example.org" & vbLf & "facsimileTelephoneNumber: +1 555 0100" & vbLf & vbLf &
      "dn: uid=bob,ou=people,dc=example,dc=org" & vbLf & "objectClass: inetOrgPerson" & vbLf & "uid: bob" & vbLf &
      "cn: Bob Baker" & vbLf & "sn: Baker" & vbLf & "mail: bob@example.org" & vbLf
    ' The -c flag keeps ldapadd going past entries that already exist, so a rerun against the same
    ' server does not stop at the first duplicate. The -x flag makes it use a simple bind.
    Dim add = Process.Start(New ProcessStartInfo("ldapadd", "-c -x -H ldap://127.0.0.1:" & TestEnvironment.LdapPort &
      "/ -D cn=admin,dc=example,dc=org -w secret") With {.UseShellExecute = False, .RedirectStandardInput = True,
      .RedirectStandardOutput = True, .RedirectStandardError = True})
    add.StandardInput.Write(ldif)
    add.StandardInput.Close()
    ' Standard output is read to the end before WaitForExit, so the child process cannot stall on
    ' a full output pipe.
    add.StandardOutput.ReadToEnd()
    add.WaitForExit()
  End Sub

  ''' <summary>
  ''' Both lookups search the people OU with GetTargetOUs set. The default keyword matches exactly
  ''' one of the two seeded entries.
  ''' </summary>
  Private Shared Function Lookup(ByVal password As String, Optional ByVal keyword As String = "alice") As GetLDAPDataResponse
    Return CType(TestEnvironment.Send(New GetLDAPDataRequest() With {.GetTargetOUs = True, .Domain = "example",
      .UserName = "cn=admin,dc=example,dc=org", .Password = CALNENIX.Common.Encryption.Encrypt(password, EncyryptionAlgorithms.TripleDES),
      .Keyword = keyword, .TargetOU = "ou=people,dc=example,dc=org"}), GetLDAPDataResponse)
  End Function

  <Test()> Public Sub LookupReturnsTheMatchingUsersAttributes()
    Dim response = Lookup("secret")

    Assert.IsNull(response.ErrorMessage)
    ' The BaseDN map is read with the upper-case form of the Domain that was sent in lower case.
    Assert.AreEqual("ou=people,dc=example,dc=org", response.BaseDN("EXAMPLE"))
    Assert.AreEqual(1, response.Users.Count)
    Dim alice = response.Users(0)
    Assert.AreEqual("alice", alice.UserID)
    Assert.AreEqual("Alice Archer", alice.Name)
    Assert.AreEqual("alice@example.org", alice.Email)
    Assert.AreEqual("+1 555 0100", alice.Fax)
  End Sub

  <Test()> Public Sub KeywordWithAsteriskOrParenthesesIsMatchedLiterally()
    ' If the asterisk acted as a wildcard, the first keyword would match the seeded entry, and the
    ' parentheses would break an unescaped filter. Zero users and no error show that both are
    ' matched as literal text.
    For Each keyword In New String() {"ali*", "alice (sales)"}
      Dim response = Lookup("secret", keyword)
      Assert.IsNull(response.ErrorMessage, keyword)
      Assert.AreEqual(0, response.Users.Count, keyword)
    Next
  End Sub

  <Test()> Public Sub WrongBindPasswordComesBackAsErrorMessage()
    Dim response = Lookup("wrong")
    Assert.IsNotNull(response.ErrorMessage)
    ' A failed bind leaves Users as Nothing, not an empty list.
    Assert.IsNull(response.Users)
  End Sub
End Class
