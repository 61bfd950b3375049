' Exercises SSOLoginManager against the SSO SOAP service at SoapStandIn.Url, together with the
' generated SSOWebService proxy for registration, authentication, token checks and logout. Each
' test builds a new manager with the vendor credentials and creates its own accounts. Each account
' gets its own customer identifier, written as master id, a pipe and a sub id, so tests do not
' share accounts. Results arrive in several shapes: Boolean returns with a ByRef message, string
' arrays of email, user name and a flag, result objects with Result or Errors, and enumerations.
Imports CALNENIX.Enumerations

''' <summary>
''' SSO account management through SSOLoginManager against the stand-in.
''' </summary>
<TestFixture()>
Public Class SSOLoginManagerTests

    Private Function Manager() As SSOLoginManager
        ' Every call made by this manager carries the vendor user and password;
        ' DeleteDuplicateCustomerRemovesTheNamedAccount builds a second manager with a wrong
        ' password.
        Return New SSOLoginManager(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, SoapStandIn.Url("milerelsso/webservice/service.asmx"), True)
    End Function

    <Test()>
    Public Sub RegisterReadChangeAndDisableAccount()
        Dim sso As SSOLoginManager = Manager()
        Dim message As String = Nothing

        ' message is ByRef and receives the service's text, which also serves as the assertion
        ' message if the call fails.
        Assert.IsTrue(sso.CreateSSOLoginInfo("000200|0", "asmith", "first-pw", "asmith@example.org", message), message)
        Assert.AreEqual("SSO Login Created Sucessfully.", message)
        Assert.IsTrue(sso.DoesUserExist("asmith"))
        ' The array holds email, user name and an upper-case flag, in that order; the flag starts
        ' as FALSE.
        Assert.AreEqual(New String() {"asmith@example.org", "asmith", "FALSE"}, sso.GetSSOLoginInformation("000200|0"))

        Assert.IsTrue(sso.UpdateSSOUserPassword("asmith@example.org", "second-pw"))
        ' Changes user name, email and password in one call keyed by the current email; afterwards
        ' the old name asmith no longer exists.
        Assert.IsTrue(sso.UpdateSSOLoginInfo("asmith@example.org", "asmith2", "a.smith@example.org", "third-pw", True, True, True, "000200|0", message), message)
        ' The flag is passed as a string, and the third element of the next read shows TRUE.
        Assert.IsTrue(sso.SSOEnableDisableAccount("asmith2", "True"))
        Assert.AreEqual(New String() {"a.smith@example.org", "asmith2", "TRUE"}, sso.GetSSOLoginInformation("000200|0"))
        Assert.IsFalse(sso.DoesUserExist("asmith"))
    End Sub

    <Test()>
    Public Sub AuthenticateReadByTokenAndLogOut()
        Dim sso As SSOLoginManager = Manager()
        Dim ws As New SSOWebService.service With {.Url = SoapStandIn.Url("milerelsso/webservice/service.asmx")}
        ' Registers directly through the proxy, which returns the customer token used by the
        ' token-based calls below.
        Dim token As String = ws.SSOCustomerRegisterLogin(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, "dgreen", "first-pw", "dgreen@example.org", "", "", True).NewCustomerToken
        Assert.IsNotNull(token)

        Assert.IsTrue(ws.SSOCustomerAuthenticate(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, "dgreen", "first-pw").Result)
        Assert.IsTrue(sso.UpdateSSOUserPassword("dgreen@example.org", "second-pw"))
        ' After the password change made through the manager, the old password is rejected and the
        ' first error names the user.
        Dim wrong As SSOWebService.SSOCustomerAuthenticateResult = ws.SSOCustomerAuthenticate(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, "dgreen", "first-pw")
        Assert.IsFalse(wrong.Result)
        StringAssert.Contains("dgreen", wrong.Errors(0))

        Assert.AreEqual("dgreen", sso.SSOCustomerGetByCustomerToken(token).UserName)
        ' Links the token's account to customer 000500|0 so that it can then be looked up by that
        ' identifier.
        Assert.IsTrue(sso.VendorSSOCustomerIdentifierSet(token, "000500|0"))
        Assert.AreEqual("dgreen@example.org", sso.GetSSOLoginInformation("000500|0")(0))

        Assert.IsTrue(ws.SSOCustomerTokenIsValid(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, token).Valid)
        ' A successful logout returns no Errors, and the token then reads as invalid.
        Assert.IsNull(ws.SSOCustomerLogout(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, token).Errors)
        Assert.IsFalse(ws.SSOCustomerTokenIsValid(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, token).Valid)
    End Sub

    <Test()>
    Public Sub DeleteDuplicateCustomerRemovesTheNamedAccount()
        Dim sso As SSOLoginManager = Manager()
        Dim message As String = Nothing
        Assert.IsTrue(sso.CreateSSOLoginInfo("000600|0", "edup", "pw", "edup@example.org", message), message)
        Assert.IsTrue(sso.CreateSSOLoginInfo("000601|0", "ekeep", "pw", "ekeep@example.org", message), message)
        ' The XML names only 000600|0, so the ekeep account must survive the delete.
        Dim xml As String = "<DuplicateCustomers><CustomerIdentifier>000600|0</CustomerIdentifier></DuplicateCustomers>"

        ' With a wrong vendor password the delete reports failure; the real delete follows and
        ' still finds the account.
        Assert.IsFalse(New SSOLoginManager(SoapStandIn.VendorUser, "wrong", SoapStandIn.Url("milerelsso/webservice/service.asmx"), True).DeleteDuplicateCustomerFromSSO(xml).Result)
        Assert.IsTrue(sso.DeleteDuplicateCustomerFromSSO(xml).Result)
        Assert.IsNull(sso.GetSSOLoginInformation("000600|0"))
        Assert.AreEqual("ekeep", sso.GetSSOLoginInformation("000601|0")(1))
    End Sub

    <Test()>
    Public Sub CreateWithTakenUserNameReportsTheServiceError()
        Dim sso As SSOLoginManager = Manager()
        Dim message As String = Nothing
        Assert.IsTrue(sso.CreateSSOLoginInfo("000300|0", "bjones", "pw", "bjones@example.org", message), message)

        ' Creating a second customer with a taken user name fails, the message names the user, and
        ' nothing gets linked to 000301|0.
        Assert.IsFalse(sso.CreateSSOLoginInfo("000301|0", "bjones", "pw", "other@example.org", message))
        StringAssert.Contains("bjones", message)
        Assert.IsNull(sso.GetSSOLoginInformation("000301|0"))
    End Sub

    <Test()>
    Public Sub UserNameAndEmailChecksCompareTheLinkedCustomer()
        Dim sso As SSOLoginManager = Manager()
        Dim message As String = Nothing
        Dim suggestion As String = Nothing
        Assert.IsTrue(sso.CreateSSOLoginInfo("000400|1", "cwhite", "pw", "cwhite@example.org", message), message)

        ' None when the name belongs to the same customer, Exist when it belongs to another
        ' customer, NotExist for an unknown name.
        Assert.AreEqual(SSOUserNameExistsResponse.None, sso.DoesSSOUserNameExists("cwhite", "000400|1", message))
        Assert.AreEqual(SSOUserNameExistsResponse.Exist, sso.DoesSSOUserNameExists("cwhite", "000401|0", message, suggestion))
        ' The suggestion appends _01 to the asking customer's identifier, so 000401|0 becomes
        ' 000401|0_01.
        Assert.AreEqual("000401|0_01", suggestion)
        Assert.AreEqual(SSOUserNameExistsResponse.NotExist, sso.DoesSSOUserNameExists("nobody", "000400|1", message))

        ' Master id and sub id are passed separately; the email matches only with 000400 and sub
        ' id 1, while sub id 0 makes it another customer's email.
        Assert.AreEqual(SSOLoginManager.SyncEmailEnum.MatchSSOIdentification, sso.MatchSSOEmailAndVendorCustomerId("cwhite@example.org", "000400", 1))
        Assert.AreEqual(SSOLoginManager.SyncEmailEnum.SSOEmailAlreadyExistForOther, sso.MatchSSOEmailAndVendorCustomerId("cwhite@example.org", "000400", 0))
        Assert.AreEqual(SSOLoginManager.SyncEmailEnum.SSOEmailNotExist, sso.MatchSSOEmailAndVendorCustomerId("none@example.org", "000400", 1))
    End Sub

End Class
