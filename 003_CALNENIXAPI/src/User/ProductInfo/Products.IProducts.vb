' The members of IProducts that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of Products.
Namespace User.ProductInfo

    Partial Public Class Products
        Implements Global.CALNENIX.API.ProductInfo.IProducts

#Region " IProducts members no job of this program calls "

        ''' <summary>
        ''' Callers reach this only through an IProducts reference: it is Private, and the
        ''' Implements clause, not the NI001_CreateNew name, binds it to IProducts.CreateNew. Code
        ''' that holds a Products variable cannot call it from outside the class.
        ''' </summary>
        Private Function NI001_CreateNew() As Global.CALNENIX.API.ProductInfo.IProduct Implements Global.CALNENIX.API.ProductInfo.IProducts.CreateNew
            ' The throw happens only when the member is called, so loading Products and casting it
            ' to IProducts both work.
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This binds to IProducts.AddNew through its Implements clause. Any call fails before a
        ''' product is created or added.
        ''' </summary>
        Private Function NI002_AddNew() As Global.CALNENIX.API.ProductInfo.IProduct Implements Global.CALNENIX.API.ProductInfo.IProducts.AddNew
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The Integer return is part of the interface signature, but no value ever comes back
        ''' because the body throws first.
        ''' </summary>
        Private Function NI003_Add(ByVal [Item] As Global.CALNENIX.API.ProductInfo.IProduct) As Integer Implements Global.CALNENIX.API.ProductInfo.IProducts.Add
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Removing an item through IProducts always throws, so the collection is never changed by
        ''' this path.
        ''' </summary>
        Private Sub NI004_Remove(ByVal [Item] As Global.CALNENIX.API.ProductInfo.IProduct) Implements Global.CALNENIX.API.ProductInfo.IProducts.Remove
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' IProducts has three Fill overloads: one takes a Long, one a String, and one three
        ''' Strings. Each Implements clause names Fill, and the compiler binds it to the overload
        ''' whose parameter list matches. This one takes the Long.
        ''' </summary>
        Private Sub NI005_Fill(ByVal [ProductId] As Long) Implements Global.CALNENIX.API.ProductInfo.IProducts.Fill
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' This is the single-String Fill. Its parameter list must stay a lone String so the
        ''' binding does not collide with the three-String overload below.
        ''' </summary>
        Private Sub NI006_Fill(ByVal [Keyword] As String) Implements Global.CALNENIX.API.ProductInfo.IProducts.Fill
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' This Fill takes a keyword plus two flag strings and binds only to the three-String
        ''' overload.
        ''' </summary>
        Private Sub NI007_Fill(ByVal [Keyword] As String, ByVal [AuthorsFlag] As String, ByVal [ArticleFlag] As String) Implements Global.CALNENIX.API.ProductInfo.IProducts.Fill
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' The parameter types and ByVal passing must match IProducts.CopyProduct for the
        ''' Implements clause to bind. None of the Optional defaults, including the
        ''' SubscriptionMedia.PrintOnly default of CreateProductRelationship, ever takes effect,
        ''' because the body throws before using any argument.
        ''' </summary>
        Private Function NI008_CopyProduct(ByVal [SourceProduct] As Global.CALNENIX.API.ProductInfo.IProduct, ByVal [ParentProductNew] As String, ByVal [ProductCodeNew] As String, ByVal [FullProductNameNew] As String, ByVal [ProdDescNew] As String, ByVal [StartDateNew] As Date, ByVal [EndDateNew] As Date, ByVal [ProductClassCodeNew] As String, ByVal [AvailableDateNew] As Date, Optional ByVal [CopyRate] As Boolean = False, Optional ByVal [CopySubscriptionBenefit] As Boolean = False, Optional ByVal [CopyCancellation] As Boolean = False, Optional ByVal [CopyShipping] As Boolean = False, Optional ByVal [CopyComponents] As Boolean = False, Optional ByVal [CopyWebTextInfo] As Boolean = False, Optional ByVal [CopySubIssues] As Boolean = False, Optional ByVal [DefaultSysAccts] As Boolean = False, Optional ByVal [ImpMaskOnSysAccts] As Boolean = False, Optional ByVal [CopyRevenueAccounts] As Boolean = False, Optional ByVal [ImpMasksOnRevenueAccts] As Boolean = False, Optional ByVal [CopySubproducts] As Boolean = False, Optional ByVal [CopyRequirements] As Boolean = False, Optional ByVal [GLAccountMask] As String = Nothing, Optional ByVal [MBRLevel2New] As String = Nothing, Optional ByVal [MBRLevel3New] As String = Nothing, Optional ByVal [CopyLocation] As Boolean = False, Optional ByVal [CopyXBTBoothInv] As Boolean = False, Optional ByVal [AssociatedProductTypeCode] As String = Nothing, Optional ByVal [AdTypeCode] As String = Nothing, Optional ByVal [AdSizeCode] As String = Nothing, Optional ByVal [AdColorWebMedia] As String = Nothing, Optional ByVal [AdPremiumPostionCode] As String = Nothing, Optional ByVal [InvoiceRuleCode] As String = Nothing, Optional ByVal [MembersOnly] As Boolean = False, Optional ByVal [EligibleForSalesCom] As Boolean = False, Optional ByVal [EligibleForAgencyCom] As Boolean = False, Optional ByVal [RequiresContract] As Boolean = False, Optional ByVal [IncludePCTFeeSurchargeCalculation] As Boolean = False, Optional ByVal [UseAdvRateCardPrice] As Boolean = False, Optional ByVal [PctFeeProduct] As Boolean = False, Optional ByVal [CopyLinkedCustomer] As Boolean = False, Optional ByVal [CreateProductRelationship] As Global.CALNENIX.Enumerations.ProductInfo.ProductInfoEnumerations.SubscriptionMedia = Global.CALNENIX.Enumerations.ProductInfo.ProductInfoEnumerations.SubscriptionMedia.PrintOnly, Optional ByVal [CopyEbusinessControls] As Boolean = False, Optional ByVal [CopyCategoriesAndKeywords] As Boolean = False, Optional ByVal [CopyRelationships] As Boolean = False, Optional ByVal [CopyPaymentSchedules] As Boolean = False, Optional ByVal [RecognitionMethodCodeNew] As String = Nothing, Optional ByVal [RecognitionDateNew] As Date = Nothing, Optional ByVal [CopyQuestionnaire] As Boolean = False, Optional ByVal [CopyImages] As Boolean = False, Optional ByVal [CopyRotatingImages] As Boolean = False, Optional ByVal [IsRepeatingMeeting] As Boolean = False) As Integer Implements Global.CALNENIX.API.ProductInfo.IProducts.CopyProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This binds to CreateNewProductForMeeting. The SourceProduct argument is never read.
        ''' </summary>
        Private Function NI009_CreateNewProductForMeeting(ByVal [SourceProduct] As Global.CALNENIX.API.ProductInfo.IProduct) As Global.CALNENIX.API.ProductInfo.IProduct Implements Global.CALNENIX.API.ProductInfo.IProducts.CreateNewProductForMeeting
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This is the shorter of two ValidateProductBeforeCopy overloads, with twelve parameters
        ''' ending in GLAccountMask. The interface overload is chosen by this exact parameter list.
        ''' </summary>
        Private Function NI010_ValidateProductBeforeCopy(ByVal [SourceProduct] As Global.CALNENIX.API.ProductInfo.IProduct, ByVal [ParentProductNew] As String, ByVal [ProductCodeNew] As String, ByVal [FullProductNameNew] As String, ByVal [ProdDescNew] As String, ByVal [StartDateNew] As Date, ByVal [EndDateNew] As Date, ByVal [MBRLevel2New] As String, ByVal [MBRLevel3New] As String, ByVal [ImpMaskOnSysAccts] As Boolean, ByVal [ImpMasksOnRevenueAccts] As Boolean, ByVal [GLAccountMask] As String) As String Implements Global.CALNENIX.API.ProductInfo.IProducts.ValidateProductBeforeCopy
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This binds to CreateNewXBTProduct. Like the other members in this region, it throws on
        ''' every call.
        ''' </summary>
        Private Function NI011_CreateNewXBTProduct(ByVal [SourceProduct] As Global.CALNENIX.API.ProductInfo.IProduct) As Global.CALNENIX.API.ProductInfo.IProduct Implements Global.CALNENIX.API.ProductInfo.IProducts.CreateNewXBTProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This is the longer ValidateProductBeforeCopy overload. It adds ProductTypeCode,
        ''' AdTypeCode, AdSizeCode and AdPremiumPositionCode after GLAccountMask, and that extra
        ''' tail is what separates it from the overload above.
        ''' </summary>
        Private Function NI012_ValidateProductBeforeCopy(ByVal [SourceProduct] As Global.CALNENIX.API.ProductInfo.IProduct, ByVal [ParentProductNew] As String, ByVal [ProductCodeNew] As String, ByVal [FullProductNameNew] As String, ByVal [ProdDescNew] As String, ByVal [StartDateNew] As Date, ByVal [EndDateNew] As Date, ByVal [MBRLevel2New] As String, ByVal [MBRLevel3New] As String, ByVal [ImpMaskOnSysAccts] As Boolean, ByVal [ImpMaskOnRevenueAccts] As Boolean, ByVal [GLAccountMask] As String, ByVal [ProductTypeCode] As String, ByVal [AdTypeCode] As String, ByVal [AdSizeCode] As String, ByVal [AdPremiumPositionCode] As String) As String Implements Global.CALNENIX.API.ProductInfo.IProducts.ValidateProductBeforeCopy
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This binds to UpdateFreeShippingFlag, which takes a NameValueCollection and a countOnly
        ''' flag and returns a Long. No count or update is ever produced here.
        ''' </summary>
        Private Function NI013_UpdateFreeShippingFlag(ByVal [args] As Global.System.Collections.Specialized.NameValueCollection, ByVal [countOnly] As Boolean) As Long Implements Global.CALNENIX.API.ProductInfo.IProducts.UpdateFreeShippingFlag
            Throw New NotImplementedException()
        End Function

#End Region

    End Class

End Namespace
