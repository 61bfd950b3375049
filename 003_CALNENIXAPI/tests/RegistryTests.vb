' Checks that asking a Member for the CustomerInfo "Customers" collection yields the Customisation
' subclass declared below instead of its base, and that the returned collection shares the
' Member's business context.
Imports CALNENIX.API.Core
Imports CALNENIX.Enumerations

Namespace Customisation.CustomerInfo
  ''' <summary>A customisation of the Customers collection.</summary>
  Public Class Customers
    Inherits Global.CALNENIX.API.User.CustomerInfo.Customers
  End Class
End Namespace

<TestFixture()> Public Class RegistryTests

  <Test()> Public Sub GetCollectionGivesTheCustomisationInPlaceOfItsBase()
    Dim m As New Member()
    Dim customers As IBusinessObjectCollection = m.GetCollection(NamespaceEnum.CustomerInfo, "Customers")
    Assert.AreEqual(GetType(Customisation.CustomerInfo.Customers), customers.GetType())
    Assert.AreSame(m.BusinessContext, DirectCast(customers, BusinessObjectCollection).BusinessContext)
  End Sub

End Class
