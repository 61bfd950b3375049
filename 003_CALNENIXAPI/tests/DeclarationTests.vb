' Checks the CALNENIX.API assembly using reflection only: no type is created and no member is
' called. One test walks every exported type so that any member, parameter or inherited interface
' whose type fails to load makes the test fail. Another checks that ten interfaces exist under
' their full names. The last checks that a few members use Decimal types and ByRef parameters.
Imports System.Reflection
Imports CALNENIX.API.Core

<TestFixture()> Public Class DeclarationTests

  ''' <summary>Every public type of CALNENIX.API loads, and so do the types of all its members and the contracts it inherits.</summary>
  <Test()> Public Sub EveryPublicTypeResolvesItsMembersTypes()
    Dim api As [Assembly] = GetType(IBusinessObject).Assembly
    Dim interfaces As Integer = 0
    For Each t As Type In api.GetExportedTypes()
      ' The result is discarded. The call only forces the inherited interfaces to load, so a type
      ' that cannot be resolved throws here and fails the test.
      t.GetInterfaces()
      ' DeclaredOnly checks each member once, on the type that declares it, rather than again on
      ' every type that inherits it.
      For Each m As MemberInfo In t.GetMembers(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.DeclaredOnly)
        Dim p As PropertyInfo = TryCast(m, PropertyInfo)
        ' GetIndexParameters also loads the parameter types of indexed properties, such as an Item
        ' property keyed by a String.
        If p IsNot Nothing Then Assert.IsNotNull(p.PropertyType, p.Name) : p.GetIndexParameters()
        Dim f As MethodInfo = TryCast(m, MethodInfo)
        If f IsNot Nothing Then
          Assert.IsNotNull(f.ReturnType, f.Name)
          For Each a As ParameterInfo In f.GetParameters()
            Assert.IsNotNull(a.ParameterType, f.Name)
          Next
        End If
      Next
      If t.IsInterface Then interfaces += 1
    Next
    ' Requiring more than 1800 interfaces catches an assembly that loads cleanly but exports far
    ' fewer contracts than expected.
    Assert.Greater(interfaces, 1800)
  End Sub

  ''' <summary>The interfaces the source declares twice are built once each.</summary>
  <Test()> Public Sub DuplicatedInterfacesAreBuiltOnce()
    Dim api As [Assembly] = GetType(IBusinessObject).Assembly
    For Each name As String In {"ApplicationInfo.IApplicationEftInfoList", "ApplicationInfo.IApplicationOrganizations", "ApplicationInfo.IApplicationSfMaps",
                                "CertificationInfo.ICertificationCustomerCommittees", "FundRaisingInfo.IFundRaisingAuctionItemDefaults",
                                "FundRaisingInfo.IFundRaisingAuctionItems", "NotificationServiceInfo.INotificationserviceNotificationAlternateTemplates",
                                "OrderInfo.IOrderMasterAsyncs", "RoleBasedSecurityInfo.IRoleBasedSecurityGroupMember", "RoleBasedSecurityInfo.IRoleBasedSecurityGroupMembers"}
      ' Assembly.GetType returns Nothing, not an exception, when no type has that full name, so
      ' IsNotNull is the check that the type exists.
      Assert.IsNotNull(api.GetType("CALNENIX.API." & name), name)
    Next
    ' The .2 piece's Fill by organization is kept beside the Fill by template id.
    Assert.AreEqual(2, GetType(CALNENIX.API.NotificationServiceInfo.INotificationserviceNotificationAlternateTemplates).GetMethods().Count(Function(m) m.Name = "Fill"))
  End Sub

  ''' <summary>Members that carry amounts and results have the types and passing that hold them.</summary>
  <Test()> Public Sub AmountsAndResultsKeepTheirValues()
    Assert.AreEqual(GetType(Decimal), GetType(CALNENIX.API.OrderInfo.IOrderContract).GetProperty("ContractPercentage").PropertyType)
    For Each name As String In {"NewLength", "NewWidth"}
      Assert.AreEqual(GetType(Decimal), GetType(CALNENIX.API.OrderInfo.IOrderExhibitionBoothHistory).GetProperty(name).PropertyType, name)
    Next
    ' GetParameters returns parameters in declaration order, and the array comparison below
    ' depends on that order.
    Dim passedBack As String() = (From a In GetType(CALNENIX.API.MarketingInfo.IMarketingMarketMaster).GetMethod("CalculateResults").GetParameters() Where a.ParameterType.IsByRef Select a.Name).ToArray()
    Assert.AreEqual({"ProspectResult", "CustomerResult", "TotalAmount", "TotalNoOfOrders", "TotalNoOfPeople", "Responses", "ListEffectiveNess"}, passedBack)
  End Sub

End Class
