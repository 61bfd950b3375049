Imports CALNENIX.API.Core
Imports CALNENIX.Enumerations

Namespace CustomerInfo
  Public Class Customers
    Inherits BusinessObjectCollection

    Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
      Return Nothing
    End Function
  End Class
End Namespace

Namespace Customisation.CustomerInfo
  ''' <summary>A customisation of the Customers collection.</summary>
  Public Class Customers
    Inherits Tests.CustomerInfo.Customers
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
