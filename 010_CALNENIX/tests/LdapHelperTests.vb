' Checks how LDAPHelper looks up servers in the LDAPServers section and how it describes errors.
' The lookup tests add a config folder and swap the global settings container for an adapter over
' it, because GetLDAPServer reads through that container. They put the previous container back in
' Finally.
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Security.LDAPIntegration

<TestFixture()> Public Class LdapHelperTests

    <Test()> Public Sub ServerIsReadFromTheLdapServersSection()
        Dim previous As IConfigurationSettings = GlobalConfigurationSettingsContainer.ConfigurationSettings
        TestConfig.AddConfigFolder("<Section Name='LDAPServers'>" &
            "<Server Domain='OTHER' ServerName='10.0.0.1' Port='389' UseSecureLDAP='false' SearchFilter='(uid={0})' IDAttribute='uid'/>" &
            "<Server Domain='Corp' ServerName='127.0.0.1' Port='3389' UseSecureLDAP='True' SearchFilter='(sAMAccountName={0})' IDAttribute='cn' LDAPVersion='3' IsActiveDirectory='FALSE'/>" &
            "</Section>")
        GlobalConfigurationSettingsContainer.ConfigurationSettings = New CALNENIX.Configuration.ApplicationSettingsProxy.CALNENIXConfigurationSettings()
        Try
            ' Domains match regardless of case. Attribute values are converted too: 'True' and
            ' 'FALSE' both read as Booleans, and Port and LDAPVersion read as numbers.
            Dim server As LDAPServer = LDAPHelper.GetLDAPServer("corp")
            Assert.AreEqual("127.0.0.1", server.ServerName)
            Assert.AreEqual(3389, server.Port)
            Assert.IsTrue(server.UseSecureLDAP)
            Assert.AreEqual(3, server.LDAPVersion)
            Assert.AreEqual("(sAMAccountName={0})", server.SearchFilter)
            Assert.IsFalse(server.IsActiveDirectory)
            ' The same object comes back for another spelling of the domain, so lookups return a
            ' shared instance. Unknown and empty domains give Nothing instead of an error.
            Assert.AreSame(server, LDAPHelper.GetLDAPServer("CORP"))
            Assert.IsNull(LDAPHelper.GetLDAPServer("unknown"))
            Assert.IsNull(LDAPHelper.GetLDAPServer(""))
        Finally
            GlobalConfigurationSettingsContainer.ConfigurationSettings = previous
        End Try
    End Sub

    <Test()> Public Sub ServerWithoutPortIsRefusedOnEveryLookup()
        Dim previous As IConfigurationSettings = GlobalConfigurationSettingsContainer.ConfigurationSettings
        TestConfig.AddConfigFolder("<Section Name='LDAPServers'>" &
            "<Server Domain='NoPort' ServerName='127.0.0.1' UseSecureLDAP='false' SearchFilter='(uid={0})' IDAttribute='uid'/>" &
            "</Section>")
        GlobalConfigurationSettingsContainer.ConfigurationSettings = New CALNENIX.Configuration.ApplicationSettingsProxy.CALNENIXConfigurationSettings()
        Try
            ' A server entry with no Port throws on every call. The second call shows the failure
            ' is not remembered as a missing entry.
            Assert.Throws(Of InvalidConfigurationException)(Sub() LDAPHelper.GetLDAPServer("NoPort"))
            Assert.Throws(Of InvalidConfigurationException)(Sub() LDAPHelper.GetLDAPServer("NoPort"))
        Finally
            GlobalConfigurationSettingsContainer.ConfigurationSettings = previous
        End Try
    End Sub

    <Test()> Public Sub ActiveDirectorySubCodesAreDescribed()
        ' With the Active Directory flag, the sub-code after "data" selects a description, and a
        ' code with no description, 52e here, yields an empty string. With the flag False, the
        ' message is returned as given.
        Assert.AreEqual("User account locked.", LDAPHelper.GetErrorDescription("80090308: LdapErr: DSID-0C09030B, comment: AcceptSecurityContext error, data 775, v893", True))
        Assert.AreEqual("Password expired.", LDAPHelper.GetErrorDescription("80090308: LdapErr: DSID-0C09030B, comment: AcceptSecurityContext error, data 532, v893", True))
        Assert.AreEqual("", LDAPHelper.GetErrorDescription("80090308: LdapErr: DSID-0C09030B, comment: AcceptSecurityContext error, data 52e, v893", True))
        Assert.AreEqual("Invalid credentials", LDAPHelper.GetErrorDescription("Invalid credentials", False))
    End Sub

End Class
