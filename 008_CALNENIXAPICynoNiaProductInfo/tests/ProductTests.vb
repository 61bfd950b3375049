' Tests the product info API against the database: which groups a product may join, and how a
' member list saves the sort order. The fixture setup replaces products 8001 to 8003 with two
' groups and one plain product, so both tests run on known rows.
Namespace Server

''' <summary>The product groups a product may join, and the saved order of products.</summary>
<TestFixture()> Public Class ProductTests

  <TestFixtureSetUp()> Public Sub AddProducts()
    ' Deleting the id range first lets the fixture rerun without duplicating rows.
    ServerSession.Sql("DELETE FROM SELVIBEX WHERE PRODUCT_ID BETWEEN @first AND @last", "@first", 8001, "@last", 8003)
    ServerSession.Sql("INSERT INTO SELVIBEX (PRODUCT_ID, SHORT_NAME, USR_ISGROUP_FLAG) VALUES (@id, @name, @group)", "@id", 8001, "@name", "Gold Group", "@group", "Y")
    ServerSession.Sql("INSERT INTO SELVIBEX (PRODUCT_ID, SHORT_NAME, USR_ISGROUP_FLAG) VALUES (@id, @name, @group)", "@id", 8002, "@name", "Silver Group", "@group", "Y")
    ServerSession.Sql("INSERT INTO SELVIBEX (PRODUCT_ID, SHORT_NAME, USR_ISGROUP_FLAG) VALUES (@id, @name, @group)", "@id", 8003, "@name", "Journal", "@group", "N")
  End Sub

  <Test()> Public Sub AProductListsTheOtherGroupsAfterASelectRow()
    Dim gold As New CALNENIX.API.CynoNia.ProductInfo.Product()
    gold.ProductId = 8001
    Dim groups As DataTable = gold.getGroupProducts
    ' The first row is a placeholder select entry with the code "----".
    Assert.AreEqual("----", groups.Rows(0)("Code"))
    Dim codes As List(Of String) = groups.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Code"))).ToList()
    ' The list holds the other group, 8002, but neither the product's own id, 8001, nor 8003,
    ' whose group flag is N.
    CollectionAssert.Contains(codes, "8002")
    CollectionAssert.DoesNotContain(codes, "8001")
    CollectionAssert.DoesNotContain(codes, "8003")
  End Sub

  <Test()> Public Sub TheSortOrderOfTheProductsGivenIsSaved()
    Dim product As New CALNENIX.API.CynoNia.ProductInfo.Product()
    ' Sort order follows position in the member list: 8003 comes first and gets 1, and 8001 comes
    ' second and gets 2.
    Assert.IsTrue(product.UpdateProductSortOrder("<Members><PRODUCT_ID>8003</PRODUCT_ID><PRODUCT_ID>8001</PRODUCT_ID></Members>", "ALICE"))
    Assert.AreEqual(1, CInt(ServerSession.Sql("SELECT SORT_ORDER FROM SELVIBEX WHERE PRODUCT_ID = @id", "@id", 8003)))
    Assert.AreEqual(2, CInt(ServerSession.Sql("SELECT SORT_ORDER FROM SELVIBEX WHERE PRODUCT_ID = @id", "@id", 8001)))
    ' saved as by the signed-in user, whoever the argument names
    Assert.AreEqual(ServerSession.UserId, ServerSession.Sql("SELECT MODOPER FROM SELVIBEX WHERE PRODUCT_ID = @id", "@id", 8001))
  End Sub

End Class

End Namespace
