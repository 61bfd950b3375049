Imports CALNENIX.API.BraleLix.WebInfo

Namespace Server

<TestFixture()> Public Class WebMembershipTests

  ''' <summary>
  ''' Seeds one active MBR product with id 5001 and checks that the join view carries its category,
  ''' education flag, letter upload count and code.
  ''' </summary>
  <Test()> Public Sub TheJoinViewShowsTheProductsCategoryEducationAndLetterColumns()
    ServerSession.Sql("DELETE FROM SELVIBEX WHERE PRODUCT_ID = @id", "@id", 5001)
    ServerSession.Sql("INSERT INTO SELVIBEX (PRODUCT_ID, SUBSYSTEM, PRODUCT_CODE, PRODUCT_STATUS_CODE, PRODUCT_CATEGORY, USR_IS_EDUCATION_REQUIRED, USR_LETTER_UPLOAD_NUMBER) VALUES (@id, @sub, @code, @status, @category, @education, @letters)",
                      "@id", 5001, "@sub", "MBR", "@code", "STUDENT", "@status", "A", "@category", "Students", "@education", "Y", "@letters", 2)
    Dim view As New WebMembershipJoinProductsViewList()
    ' Filtering on the seeded id keeps other products out, so the first row is this one.
    view.Filter.Add("ProductId", 5001)
    view.Fill()
    Dim product = DirectCast(view(0), IWebMembershipJoinProductsView)
    Assert.AreEqual("Students", product.ProductCategory)
    ' The column value "Y" reads back as True.
    Assert.IsTrue(product.UserIsEducationRequired)
    Assert.AreEqual(2, product.UserLetterUploadNumber)
    Assert.AreEqual("STUDENT", product.ProductCode)
  End Sub

End Class

End Namespace
