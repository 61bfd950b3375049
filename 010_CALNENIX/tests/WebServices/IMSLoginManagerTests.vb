''' <summary>
''' IMS roles through IMSLoginManager against the stand-in, which SoapStandIn seeds with the roles
''' MEMBER and STAFF and grants MEMBER to customer 000123|0.
''' </summary>
<TestFixture()>
Public Class IMSLoginManagerTests

    <Test()>
    Public Sub ReadsVendorAndCustomerRoles()
        Dim ims As New IMSLoginManager(SoapStandIn.VendorUser, SoapStandIn.VendorPassword, SoapStandIn.Url("IMSWebServices/IMService.asmx"))

        Dim vendorRoles As IMSWebService.IMSVendorRolesGetResult = ims.GetVendorRoles()
        ' Roles come back in the order SoapStandIn seeded them, MEMBER before STAFF.
        Assert.AreEqual(New String() {"MEMBER", "STAFF"}, vendorRoles.VendorRoles.Select(Function(r) r.RoleId).ToArray())
        Assert.IsTrue(vendorRoles.VendorRoles(0).IsActive)

        Dim customerRoles As IMSWebService.IMSCustomerRoleGetResult = ims.GetCustomerRoles("000123", 0)
        Assert.IsNull(customerRoles.Errors)
        ' Single also checks that exactly one role is granted to the customer.
        Assert.AreEqual("MEMBER", customerRoles.CustomerRoles.Single().Value)
    End Sub

    <Test()>
    Public Sub WrongVendorPasswordGetsErrorsAndNoRoles()
        Dim ims As New IMSLoginManager(SoapStandIn.VendorUser, "wrong", SoapStandIn.Url("IMSWebServices/IMService.asmx"))

        Dim result As IMSWebService.IMSVendorRolesGetResult = ims.GetVendorRoles()
        ' A wrong vendor password gives a result with one error and no roles, not an exception.
        Assert.IsNull(result.VendorRoles)
        Assert.AreEqual(1, result.Errors.Length)
    End Sub

End Class
