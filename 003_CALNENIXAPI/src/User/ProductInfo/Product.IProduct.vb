' The members of IProduct that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of Product.
Namespace User.ProductInfo

    Partial Public Class Product
        Implements Global.CALNENIX.API.ProductInfo.IProduct

#Region " IProduct members no job of this program calls "

        ''' <summary>
        ''' The member is Private, so it is reachable only through an IProduct reference. None of
        ''' the three arguments is read, so Nothing or 0 gives the same exception as real
        ''' identifiers.
        ''' </summary>
        Private Function NI001_IsMeetingAlreadyRegisteredForMember(ByVal [ProductId] As Long, ByVal [ShipMasterCustomerId] As String, ByVal [ShipSubCustomerId] As Integer) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsMeetingAlreadyRegisteredForMember
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The DataTable passed in is neither read nor changed. No Boolean comes back, so a caller
        ''' never sees False as a failed save.
        ''' </summary>
        Private Function NI002_SaveMTGOrderDetail(ByVal [MTGOrderDetail] As Global.System.Data.DataTable, ByVal [UserId] As String) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.SaveMTGOrderDetail
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This is the parameterless ValidateProduct overload; the Boolean overload is
        ''' NI022_ValidateProduct. VB pairs each with the IProduct overload that has the same
        ''' parameter list.
        ''' </summary>
        Private Function NI003_ValidateProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.ValidateProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The WebControl property (NI090) throws as well, so a web control can be neither added
        ''' nor read through IProduct.
        ''' </summary>
        Private Function NI004_AddWebControl() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.AddWebControl
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' ProductSEO (NI260) also throws, so SEO data cannot be added or read back through
        ''' IProduct.
        ''' </summary>
        Private Function NI005_AddProductSEO() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.AddProductSEO
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' AddEducation, DeleteEducation and the Education property (NI078) all throw, so no
        ''' education step works through IProduct.
        ''' </summary>
        Private Function NI006_AddEducation() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.AddEducation
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The delete never reaches any data; the exception comes before anything is looked up.
        ''' </summary>
        Private Function NI007_DeleteEducation() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.DeleteEducation
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' No price is returned for any customer, zero included. The Currency and IsForWeb defaults
        ''' are never read.
        ''' </summary>
        Private Function NI008_GetCustomerPrice(ByVal [MasterCustomerId] As String, ByVal [SubCustomerId] As Integer, Optional ByVal [Currency] As String = Nothing, Optional ByVal [IsForWeb] As Boolean = False) As Decimal Implements Global.CALNENIX.API.ProductInfo.IProduct.GetCustomerPrice
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' GetCustomerPrice and GetMemberPrice throw too, so none of the three price functions can
        ''' stand in for another.
        ''' </summary>
        Private Function NI009_GetDefaultPrice(Optional ByVal [Currency] As String = Nothing, Optional ByVal [IsForWeb] As Boolean = False) As Decimal Implements Global.CALNENIX.API.ProductInfo.IProduct.GetDefaultPrice
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This is the member variant of the price functions; no currency conversion or web rule is
        ''' applied before the exception.
        ''' </summary>
        Private Function NI010_GetMemberPrice(Optional ByVal [Currency] As String = Nothing, Optional ByVal [IsForWeb] As Boolean = False) As Decimal Implements Global.CALNENIX.API.ProductInfo.IProduct.GetMemberPrice
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The OrderPricing property (NI167), whose type is IOrderMaster, also throws, so no
        ''' pricing result can be read after this call either.
        ''' </summary>
        Private Sub NI011_GetOrderPricing(ByVal [ProductID] As Integer, Optional ByVal [MasterCustomerID] As String = Nothing, Optional ByVal [SubCustomerID] As Integer = 0, Optional ByVal [RateStructure] As String = Nothing, Optional ByVal [RateCode] As String = Nothing, Optional ByVal [OrderDate] As Date = Nothing, Optional ByVal [Quantity] As Integer = 1) Implements Global.CALNENIX.API.ProductInfo.IProduct.GetOrderPricing
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' StartDate and Enddate are strings that are never parsed, so a malformed date raises no
        ''' format error. NotImplementedException comes first.
        ''' </summary>
        Private Function NI012_UpdateCRTOrderDetail(ByVal [IsDateRange] As Boolean, ByVal [StartDate] As String, ByVal [Enddate] As String) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.UpdateCRTOrderDetail
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' None of the six arguments is read; IsAllCert and CertificationCode therefore do not
        ''' change the outcome.
        ''' </summary>
        Private Function NI013_ScanCRTOrders(ByVal [IsAllCert] As Boolean, ByVal [CertificationCode] As String, ByVal [IsDateRange] As Boolean, ByVal [StartDate] As String, ByVal [EndDate] As String, ByVal [CECreditDate] As String) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.ScanCRTOrders
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' No file is deleted. IsProductFileDeleteRequired (NI189) throws too, so the flag that
        ''' would ask for deletion cannot be set.
        ''' </summary>
        Private Function NI014_DeleteServerSideProductFile() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.DeleteServerSideProductFile
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' FileTypeCode and FileSpec are never read, so an empty or Nothing path gives the same
        ''' exception.
        ''' </summary>
        Private Function NI015_DeleteProductFile(ByVal [FileTypeCode] As String, ByVal [FileSpec] As String) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.DeleteProductFile
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The three switches are never read, so every combination of them ends the same way.
        ''' </summary>
        Private Function NI016_CreateTranscripts(ByVal [UpdateforallSessions] As Boolean, ByVal [TranscriptforAttendees] As Boolean, ByVal [TranscriptforNoShows] As Boolean) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.CreateTranscripts
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This is the one-argument AddProductText overload; NI020 takes an extra RelatedProductId.
        ''' Each binds to the IProduct overload with the matching parameters.
        ''' </summary>
        Private Function NI017_AddProductText(ByVal [TextType] As String) As Global.CALNENIX.API.ProductInfo.IProductText Implements Global.CALNENIX.API.ProductInfo.IProduct.AddProductText
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' RemoveProductText is the counterpart of AddProductText, and UniqueId is never looked up.
        ''' </summary>
        Private Function NI018_RemoveProductText(ByVal [UniqueId] As Integer) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.RemoveProductText
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The totals this Sub would fill, TotalAdvertiser (NI206) and TotalAmount (NI207), also
        ''' throw when read.
        ''' </summary>
        Private Sub NI019_ComputeTotalAdvertiserAndAmount() Implements Global.CALNENIX.API.ProductInfo.IProduct.ComputeTotalAdvertiserAndAmount
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' This overload has the extra RelatedProductId. Its removal counterpart is
        ''' RemoveProductTextForRelatedProducts (NI021), which throws too.
        ''' </summary>
        Private Function NI020_AddProductText(ByVal [TextType] As String, ByVal [RelatedProductId] As Long) As Global.CALNENIX.API.ProductInfo.IProductText Implements Global.CALNENIX.API.ProductInfo.IProduct.AddProductText
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' oProductText is never read, so passing Nothing or a text from another product makes no
        ''' difference.
        ''' </summary>
        Private Function NI021_RemoveProductTextForRelatedProducts(ByVal [oProductText] As Global.CALNENIX.API.ProductInfo.IProductText) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.RemoveProductTextForRelatedProducts
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This overload takes IsValidatedManually; VB tells it apart from NI003_ValidateProduct by
        ''' the Boolean parameter alone.
        ''' </summary>
        Private Function NI022_ValidateProduct(ByVal [IsValidatedManually] As Boolean) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.ValidateProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' MobileControl (NI225) and MobileImage (NI226) also throw, so no mobile setup works
        ''' through IProduct.
        ''' </summary>
        Private Function NI023_AddMobileControl() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.AddMobileControl
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' No price text is built, not even an empty string.
        ''' </summary>
        Private Function NI024_GetGroupWebSalePriceInfo() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.GetGroupWebSalePriceInfo
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The OptionProductIds array is not enumerated, so Nothing, an empty array or unknown ids
        ''' give the same exception. OptionProducts (NI222) also throws when read.
        ''' </summary>
        Private Function NI025_AddProductOptions(ByVal [OptionProductIds] As String(), ByVal [Option1] As String, ByVal [Option2] As String) As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.AddProductOptions
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The Organization object (NI231) throws too, so neither the id nor the object is
        ''' available through IProduct.
        ''' </summary>
        Private Property NI026_OrganizationId() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.OrganizationId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This pairs with OrganizationUnit (NI230); neither the unit id nor the unit object can be
        ''' read.
        ''' </summary>
        Private Property NI027_OrganizationUnitId() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.OrganizationUnitId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form pairs with ParentProductInfo (NI133) and IsParentProduct (NI136), which
        ''' throw as well.
        ''' </summary>
        Private Property NI028_ParentProduct() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ParentProduct
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' BadgeProducts (NI141) and MeetingBadgeConfigMasterId (NI250) also throw, so no badge
        ''' data is available through IProduct.
        ''' </summary>
        Private ReadOnly Property NI029_BadgeInfo() As Global.CALNENIX.API.MeetingInfo.IMeetingBadgeConfigMasters Implements Global.CALNENIX.API.ProductInfo.IProduct.BadgeInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The value passed to Set is dropped by the throw, so a later read cannot return it.
        ''' </summary>
        Private Property NI030_ProductCode() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ShortName and LongName (NI032) both throw, so neither name can stand in for the other.
        ''' </summary>
        Private Property NI031_ShortName() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ShortName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI032_LongName() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.LongName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw; master-product status cannot be read or changed through IProduct.
        ''' </summary>
        Private Property NI033_MasterProductFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.MasterProductFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ProductTypeCode as an ICode pairs with ProductTypeCodeString (NI035). Both forms throw,
        ''' so neither is a fallback for the other.
        ''' </summary>
        Private Property NI034_ProductTypeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductTypeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the product type throws just as its ICode partner does.
        ''' </summary>
        Private Property NI035_ProductTypeCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductTypeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The PricingMethodCode ICode and its string form (NI037) both throw.
        ''' </summary>
        Private Property NI036_PricingMethodCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.PricingMethodCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI037_PricingMethodCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.PricingMethodCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The setter discards the value before any range could be applied, so 0, negative and
        ''' over-100 percentages all end in the same exception.
        ''' </summary>
        Private Property NI038_PackageDiscountPct() As Decimal Implements Global.CALNENIX.API.ProductInfo.IProduct.PackageDiscountPct
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ProductClassCode pairs with ProductClassCodeString (NI040); both throw.
        ''' </summary>
        Private Property NI039_ProductClassCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductClassCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI040_ProductClassCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductClassCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The status code, its string form (NI042) and ProductStatusDate (NI043) all throw, so no
        ''' part of the product status can be read through IProduct.
        ''' </summary>
        Private Property NI041_ProductStatusCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductStatusCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI042_ProductStatusCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductStatusCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI043_ProductStatusDate() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductStatusDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The unit of measure as an ICode pairs with its string form (NI045) and with
        ''' QuantityPerUnit (NI046); all three throw.
        ''' </summary>
        Private Property NI044_UnitOfMeasureCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.UnitOfMeasureCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI045_UnitOfMeasureCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.UnitOfMeasureCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Setting 0 or a negative quantity gives the same exception as a positive one; the value
        ''' is never checked.
        ''' </summary>
        Private Property NI046_QuantityPerUnit() As Integer Implements Global.CALNENIX.API.ProductInfo.IProduct.QuantityPerUnit
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AvailableDate (NI048), ExpirationDate (NI049) and IsAvailableDateValid (NI126) also
        ''' throw, so availability cannot be judged through IProduct.
        ''' </summary>
        Private Property NI047_AvailableToOrdersFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.AvailableToOrdersFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI048_AvailableDate() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.AvailableDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' No expiration date is returned, not even Date's default value.
        ''' </summary>
        Private Property NI049_ExpirationDate() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.ExpirationDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' RenewableFlag, ReturnableFlag (NI051) and StandingOrderBackissFlag (NI052) are plain
        ''' Boolean properties, and both accessors of each throw.
        ''' </summary>
        Private Property NI050_RenewableFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.RenewableFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI051_ReturnableFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.ReturnableFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI052_StandingOrderBackissFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.StandingOrderBackissFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' LastSoldDate, CumSoldQuantity (NI054) and YtdSoldQuantity (NI055) all throw, so no sales
        ''' history is available.
        ''' </summary>
        Private Property NI053_LastSoldDate() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.LastSoldDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This is a Long property; no value, zero included, is returned or kept.
        ''' </summary>
        Private Property NI054_CumSoldQuantity() As Long Implements Global.CALNENIX.API.ProductInfo.IProduct.CumSoldQuantity
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI055_YtdSoldQuantity() As Long Implements Global.CALNENIX.API.ProductInfo.IProduct.YtdSoldQuantity
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The id is never used to load text; the text lists such as TextList (NI089) throw as
        ''' well.
        ''' </summary>
        Private Property NI056_DescriptionTextId() As Long Implements Global.CALNENIX.API.ProductInfo.IProduct.DescriptionTextId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The three exclusivity flags for campaign, fund (NI058) and appeal (NI059) match the
        ''' Campaign, Fund and Appeal codes (NI149 to NI154), which also throw.
        ''' </summary>
        Private Property NI057_CampaignExclusiveFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.CampaignExclusiveFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI058_FundExclusiveFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.FundExclusiveFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI059_AppealExclusiveFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.AppealExclusiveFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw; validity cannot be read or stored through IProduct.
        ''' </summary>
        Private Property NI060_ValidFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.ValidFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AddedBy, AddedOn, ChangedBy, ChangedOn and ConcurrencyId are ReadOnly in the interface,
        ''' so IProduct gives no way to assign them.
        ''' </summary>
        Private ReadOnly Property NI061_AddedBy() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.AddedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI062_AddedOn() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.AddedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI063_ChangedBy() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ChangedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI064_ChangedOn() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.ChangedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' No concurrency id is returned, so a caller cannot use this property to detect a
        ''' concurrent change.
        ''' </summary>
        Private ReadOnly Property NI065_ConcurrencyId() As Long Implements Global.CALNENIX.API.ProductInfo.IProduct.ConcurrencyId
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Assigning a URL through IProduct throws before the value is looked at, so even an empty
        ''' or malformed string gives the same result.
        ''' </summary>
        Private Property NI066_ProductUrl() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductUrl
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw, so this flag cannot be set ahead of creating a transaction.
        ''' </summary>
        Private Property NI067_CreateTransactionFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.CreateTransactionFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter returns no collection at all, neither an empty one nor Nothing. A caller
        ''' that checks for Nothing before looping still gets the exception.
        ''' </summary>
        Private ReadOnly Property NI068_CertificationCustomerCertifications() As Global.CALNENIX.API.CertificationInfo.ICertificationCustomerCertifications Implements Global.CALNENIX.API.ProductInfo.IProduct.CertificationCustomerCertifications
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The facility collections here and in FacilityProductOptions (NI070) both throw when
        ''' read.
        ''' </summary>
        Private ReadOnly Property NI069_FacilityProductFacilities() As Global.CALNENIX.API.FacilityInfo.IFacilityProductFacilities Implements Global.CALNENIX.API.ProductInfo.IProduct.FacilityProductFacilities
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI070_FacilityProductOptions() As Global.CALNENIX.API.FacilityInfo.IFacilityProductOptions Implements Global.CALNENIX.API.ProductInfo.IProduct.FacilityProductOptions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI071_FundRaisingCredits() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingCredits Implements Global.CALNENIX.API.ProductInfo.IProduct.FundRaisingCredits
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The inventory, membership (NI073) and meeting (NI074) views of the product all throw
        ''' when read.
        ''' </summary>
        Private ReadOnly Property NI072_InventoryProduct() As Global.CALNENIX.API.InventoriedProductInfo.IInventoryProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.InventoryProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI073_MembershipProduct() As Global.CALNENIX.API.MembershipInfo.IMembershipProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.MembershipProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI074_MeetingProduct() As Global.CALNENIX.API.MeetingInfo.IMeetingProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.MeetingProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Accounts through Shippings (NI075 to NI087) are product child collections that each
        ''' throw on read, so none can be enumerated through IProduct.
        ''' </summary>
        Private ReadOnly Property NI075_Accounts() As Global.CALNENIX.API.ProductInfo.IProductAccounts Implements Global.CALNENIX.API.ProductInfo.IProduct.Accounts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI076_Categories() As Global.CALNENIX.API.ProductInfo.IProductCategories Implements Global.CALNENIX.API.ProductInfo.IProduct.Categories
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI077_Components() As Global.CALNENIX.API.ProductInfo.IProductComponents Implements Global.CALNENIX.API.ProductInfo.IProduct.Components
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI078_Education() As Global.CALNENIX.API.ProductInfo.IProductEducation Implements Global.CALNENIX.API.ProductInfo.IProduct.Education
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI079_Files() As Global.CALNENIX.API.ProductInfo.IProductFiles Implements Global.CALNENIX.API.ProductInfo.IProduct.Files
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI080_Keywords() As Global.CALNENIX.API.ProductInfo.IProductKeywords Implements Global.CALNENIX.API.ProductInfo.IProduct.Keywords
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI081_PaymentSchedules() As Global.CALNENIX.API.ProductInfo.IProductPaymentSchedules Implements Global.CALNENIX.API.ProductInfo.IProduct.PaymentSchedules
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The pricing list throws. The price functions GetDefaultPrice and GetMemberPrice (NI009,
        ''' NI010) throw too, so IProduct gives no price source.
        ''' </summary>
        Private ReadOnly Property NI082_PricingList() As Global.CALNENIX.API.ProductInfo.IProductPricingList Implements Global.CALNENIX.API.ProductInfo.IProduct.PricingList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI083_QuickPicks() As Global.CALNENIX.API.ProductInfo.IProductQuickPicks Implements Global.CALNENIX.API.ProductInfo.IProduct.QuickPicks
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI084_RateCodes() As Global.CALNENIX.API.ProductInfo.IProductRateCodes Implements Global.CALNENIX.API.ProductInfo.IProduct.RateCodes
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI085_RelatedCustomers() As Global.CALNENIX.API.ProductInfo.IProductRelatedCustomers Implements Global.CALNENIX.API.ProductInfo.IProduct.RelatedCustomers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI086_Relations() As Global.CALNENIX.API.ProductInfo.IProductRelations Implements Global.CALNENIX.API.ProductInfo.IProduct.Relations
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI087_Shippings() As Global.CALNENIX.API.ProductInfo.IProductShippings Implements Global.CALNENIX.API.ProductInfo.IProduct.Shippings
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CancellationFees throws, and so does IsCancellationFeeDefined (NI173).
        ''' </summary>
        Private ReadOnly Property NI088_CancellationFees() As Global.CALNENIX.API.ProductInfo.IProductCancelFees Implements Global.CALNENIX.API.ProductInfo.IProduct.CancellationFees
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI089_TextList() As Global.CALNENIX.API.ProductInfo.IProductTextList Implements Global.CALNENIX.API.ProductInfo.IProduct.TextList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI090_WebControl() As Global.CALNENIX.API.ProductInfo.IProductWebControl Implements Global.CALNENIX.API.ProductInfo.IProduct.WebControl
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The subscription, transcript (NI092) and exhibition (NI093) views all throw when read.
        ''' </summary>
        Private ReadOnly Property NI091_SubscriptionProduct() As Global.CALNENIX.API.SubscriptionInfo.ISubscriptionProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.SubscriptionProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI092_TranscriptPrograms() As Global.CALNENIX.API.TranscriptInfo.ITranscriptPrograms Implements Global.CALNENIX.API.ProductInfo.IProduct.TranscriptPrograms
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI093_ExhibitionProduct() As Global.CALNENIX.API.ExhibitionInfo.IExhibitionProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.ExhibitionProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw, so members-only status cannot be read or set through IProduct.
        ''' </summary>
        Private Property NI094_MembersOnlyFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.MembersOnlyFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI095_DirectPriceUpdateFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.DirectPriceUpdateFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PackageSelectionTypeCode pairs with its string form (NI097); both throw.
        ''' </summary>
        Private Property NI096_PackageSelectionTypeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.PackageSelectionTypeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI097_PackageSelectionTypeCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.PackageSelectionTypeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI098_EligibleForCommissionFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.EligibleForCommissionFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' SegmentRuleCode, its string form (NI100), the qualifiers (NI101, NI102) and
        ''' SegmentControlFlag (NI103) all throw. IOrderMasters' SegmentQualifier1 and
        ''' SegmentQualifier2 throw as well.
        ''' </summary>
        Private Property NI099_SegmentRuleCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.SegmentRuleCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI100_SegmentRuleCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.SegmentRuleCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI101_SegmentQualifier1() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.SegmentQualifier1
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI102_SegmentQualifier2() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.SegmentQualifier2
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI103_SegmentControlFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.SegmentControlFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The advertising media list, AdvertisingProduct (NI105) and AdvertisingMediaInfo (NI196)
        ''' all throw when read.
        ''' </summary>
        Private ReadOnly Property NI104_AdvertisingMediaList() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingMediaList Implements Global.CALNENIX.API.ProductInfo.IProduct.AdvertisingMediaList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI105_AdvertisingProduct() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.AdvertisingProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI106_ApplicationEventProducts() As Global.CALNENIX.API.ApplicationInfo.IApplicationEventProducts Implements Global.CALNENIX.API.ProductInfo.IProduct.ApplicationEventProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI107_HotelBlockingMasters() As Global.CALNENIX.API.MiscellaneousInfo.IHotelBlockingMasters Implements Global.CALNENIX.API.ProductInfo.IProduct.HotelBlockingMasters
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI108_MeetingProductLocations() As Global.CALNENIX.API.MeetingInfo.IMeetingProductLocations Implements Global.CALNENIX.API.ProductInfo.IProduct.MeetingProductLocations
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CampaignInfo, FundInfo (NI110) and AppealInfo (NI111) return no fund-raising objects;
        ''' the parent forms NI192 and NI193 throw too.
        ''' </summary>
        Private ReadOnly Property NI109_CampaignInfo() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingCampaign Implements Global.CALNENIX.API.ProductInfo.IProduct.CampaignInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI110_FundInfo() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingFund Implements Global.CALNENIX.API.ProductInfo.IProduct.FundInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI111_AppealInfo() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingAppeal Implements Global.CALNENIX.API.ProductInfo.IProduct.AppealInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI112_CourseInfo() As Global.CALNENIX.API.TranscriptInfo.ITranscriptCourse Implements Global.CALNENIX.API.ProductInfo.IProduct.CourseInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The certification object, CertificationRequirements (NI114) and CertificationCodeList
        ''' (NI187) all throw.
        ''' </summary>
        Private ReadOnly Property NI113_Certification() As Global.CALNENIX.API.CertificationInfo.ICertification Implements Global.CALNENIX.API.ProductInfo.IProduct.Certification
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI114_CertificationRequirements() As Global.CALNENIX.API.CertificationInfo.ICertificationRequirements Implements Global.CALNENIX.API.ProductInfo.IProduct.CertificationRequirements
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' None of the default-rate checks (NI115, NI116, NI120, NI121) returns False or True, so
        ''' callers cannot branch on them.
        ''' </summary>
        Private ReadOnly Property NI115_IsDefaultRateCodeAvailable() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsDefaultRateCodeAvailable
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI116_IsWebDefaultRateCodeAvailable() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsWebDefaultRateCodeAvailable
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private Property NI117_SegmentDescription() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.SegmentDescription
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI118_ExhibhitionBooths() As Global.CALNENIX.API.ExhibitionInfo.IExhibitionProductBooths Implements Global.CALNENIX.API.ProductInfo.IProduct.ExhibhitionBooths
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI119_GLSubsystemAccountDefaults() As Global.CALNENIX.API.GeneralLedgerInfo.IGLProductAccountDefault Implements Global.CALNENIX.API.ProductInfo.IProduct.GLSubsystemAccountDefaults
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI120_IsDefaultRateDefined() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsDefaultRateDefined
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI121_IsDefaultStructureAvailable() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsDefaultStructureAvailable
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI122_SubsystemRateDefaults() As Global.CALNENIX.API.ProductInfo.IRateStructureDefaultRates Implements Global.CALNENIX.API.ProductInfo.IProduct.SubsystemRateDefaults
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI123_ARAccountPairs() As Global.CALNENIX.API.GeneralLedgerInfo.IGLARAccountPairs Implements Global.CALNENIX.API.ProductInfo.IProduct.ARAccountPairs
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Orders would have the type IOrderDetails, but the getter throws, so a product's order
        ''' lines cannot be listed through IProduct.
        ''' </summary>
        Private ReadOnly Property NI124_Orders() As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.ProductInfo.IProduct.Orders
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' RevenueDistributions, RevenueDistributionGroups (NI160), RevDistributionsForDate (NI168)
        ''' and RevenueDistributionMasters (NI177) all throw.
        ''' </summary>
        Private ReadOnly Property NI125_RevenueDistributions() As Global.CALNENIX.API.ProductInfo.IProductRevenueDistributions Implements Global.CALNENIX.API.ProductInfo.IProduct.RevenueDistributions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI126_IsAvailableDateValid() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsAvailableDateValid
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI127_RevenueAccountPairs() As Global.CALNENIX.API.GeneralLedgerInfo.IGLRevenueAccountPairs Implements Global.CALNENIX.API.ProductInfo.IProduct.RevenueAccountPairs
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Coupons, CouponsReferencingProduct (NI129) and LinkedCoupons (NI134) all throw when
        ''' read.
        ''' </summary>
        Private ReadOnly Property NI128_Coupons() As Global.CALNENIX.API.ProductInfo.IProductCoupons Implements Global.CALNENIX.API.ProductInfo.IProduct.Coupons
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI129_CouponsReferencingProduct() As Global.CALNENIX.API.OrderInfo.IOrderCouponViewList Implements Global.CALNENIX.API.ProductInfo.IProduct.CouponsReferencingProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI130_QualifiedDiscounts() As Global.CALNENIX.API.Core.IDiscounts Implements Global.CALNENIX.API.ProductInfo.IProduct.QualifiedDiscounts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI131_MemberGroup() As Global.CALNENIX.API.MembershipInfo.IMembershipGroup Implements Global.CALNENIX.API.ProductInfo.IProduct.MemberGroup
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SubProducts and SubProductsWithParent (NI137) both throw, so the product tree cannot be
        ''' walked through IProduct.
        ''' </summary>
        Private ReadOnly Property NI132_SubProducts() As Global.CALNENIX.API.ProductInfo.IProducts Implements Global.CALNENIX.API.ProductInfo.IProduct.SubProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI133_ParentProductInfo() As Global.CALNENIX.API.ProductInfo.IProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.ParentProductInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI134_LinkedCoupons() As Global.CALNENIX.API.OrderInfo.IOrderCouponViewList Implements Global.CALNENIX.API.ProductInfo.IProduct.LinkedCoupons
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' No Is...Product check returns a value, so none of them can be used to tell product kinds
        ''' apart.
        ''' </summary>
        Private ReadOnly Property NI135_IsMTGProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsMTGProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI136_IsParentProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsParentProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI137_SubProductsWithParent() As Global.CALNENIX.API.ProductInfo.IProducts Implements Global.CALNENIX.API.ProductInfo.IProduct.SubProductsWithParent
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI138_IsXBTProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsXBTProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Subsystem as an ICode pairs with SubsystemString (NI140); both throw.
        ''' </summary>
        Private Property NI139_Subsystem() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.Subsystem
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI140_SubsystemString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.SubsystemString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI141_BadgeProducts() As Global.CALNENIX.API.ProductInfo.IProducts Implements Global.CALNENIX.API.ProductInfo.IProduct.BadgeProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw; the value given to Set is not kept.
        ''' </summary>
        Private Property NI142_PurchaseProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.PurchaseProduct
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI143_ProductSubLine() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductSubLine
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI144_IsPackageProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsPackageProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI145_IsSubscriptionProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsSubscriptionProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI146_IsINVProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsINVProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI147_IsMBRProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsMBRProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI148_IsMISCProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsMISCProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Appeal, Campaign (NI151) and Fund (NI153) codes and their string forms all throw in both
        ''' directions.
        ''' </summary>
        Private Property NI149_Appeal() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.Appeal
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI150_AppealString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.AppealString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI151_Campaign() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.Campaign
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI152_CampaignString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.CampaignString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI153_Fund() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.Fund
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI154_FundString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.FundString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The shipping detail and shipping schedule (NI156) views both throw when read.
        ''' </summary>
        Private ReadOnly Property NI155_OrdShippingSimpleInfo() As Global.CALNENIX.API.OrderInfo.IOrderShippingSimpleDetails Implements Global.CALNENIX.API.ProductInfo.IProduct.OrdShippingSimpleInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI156_OrdShippingSchedule() As Global.CALNENIX.API.OrderInfo.IOrderShippingSchedules Implements Global.CALNENIX.API.ProductInfo.IProduct.OrdShippingSchedule
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI157_EducationExamDetails() As Global.CALNENIX.API.TranscriptInfo.ITranscriptExamDetails Implements Global.CALNENIX.API.ProductInfo.IProduct.EducationExamDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Booths, BoothsWithBoothNumber (NI159) and the ExhibhitionBooths spelling (NI118) all
        ''' throw.
        ''' </summary>
        Private ReadOnly Property NI158_Booths() As Global.CALNENIX.API.ExhibitionInfo.IExhibitionProductBooths Implements Global.CALNENIX.API.ProductInfo.IProduct.Booths
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI159_BoothsWithBoothNumber() As Global.CALNENIX.API.ExhibitionInfo.IExhibitionProductBooths Implements Global.CALNENIX.API.ProductInfo.IProduct.BoothsWithBoothNumber
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private Property NI160_RevenueDistributionGroups() As Global.CALNENIX.API.ProductInfo.IProductRevenueDistributions Implements Global.CALNENIX.API.ProductInfo.IProduct.RevenueDistributionGroups
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.ProductInfo.IProductRevenueDistributions)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI161_RevenueDistributionDate() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.RevenueDistributionDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The four advertising read-only strings (NI162 to NI165) return no text, not even an
        ''' empty string.
        ''' </summary>
        Private ReadOnly Property NI162_AdType() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.AdType
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI163_AdSize() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.AdSize
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI164_AdColorWeb() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.AdColorWeb
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI165_AdPremiumPosition() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.AdPremiumPosition
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A total set here cannot be read back, since both accessors throw.
        ''' </summary>
        Private Property NI166_TotalPrice() As Decimal Implements Global.CALNENIX.API.ProductInfo.IProduct.TotalPrice
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Its type is IOrderMaster, the interface that OrderMaster in OrderMaster.vb serves, but
        ''' neither accessor here returns or keeps an order.
        ''' </summary>
        Private Property NI167_OrderPricing() As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.ProductInfo.IProduct.OrderPricing
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.OrderInfo.IOrderMaster)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI168_RevDistributionsForDate() As Global.CALNENIX.API.ProductInfo.IProductRevenueDistributions Implements Global.CALNENIX.API.ProductInfo.IProduct.RevDistributionsForDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' None of the Is...Defined checks (NI169 to NI174) returns a value, so they cannot be used
        ''' to decide whether setup is complete.
        ''' </summary>
        Private ReadOnly Property NI169_IsRatePricingDefined() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsRatePricingDefined
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI170_IsGLAccountDefined() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsGLAccountDefined
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI171_IsRevAccountDefined() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsRevAccountDefined
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI172_IsShippingChargeDefined() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsShippingChargeDefined
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI173_IsCancellationFeeDefined() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsCancellationFeeDefined
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI174_IsComponentDefined() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsComponentDefined
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CanCreatePrintVersion and CanCreateDigitalVersion (NI176) both throw rather than
        ''' answering False.
        ''' </summary>
        Private ReadOnly Property NI175_CanCreatePrintVersion() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.CanCreatePrintVersion
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI176_CanCreateDigitalVersion() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.CanCreateDigitalVersion
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI177_RevenueDistributionMasters() As Global.CALNENIX.API.ProductInfo.IProductRevenueDistributionMasters Implements Global.CALNENIX.API.ProductInfo.IProduct.RevenueDistributionMasters
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private Property NI178_IsRateDefinitionRequired() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsRateDefinitionRequired
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' CourseCode and ExamCode (NI180) both throw; the value handed to Set is not kept.
        ''' </summary>
        Private Property NI179_CourseCode() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.CourseCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI180_ExamCode() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ExamCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI181_MeetingStartDate() As Date Implements Global.CALNENIX.API.ProductInfo.IProduct.MeetingStartDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw, so a zero-price marking cannot be read or written through
        ''' IProduct.
        ''' </summary>
        Private Property NI182_ZeroPriceFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.ZeroPriceFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI183_Transcript() As Global.CALNENIX.API.TranscriptInfo.ITranscriptProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.Transcript
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI184_IsCRTProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsCRTProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI185_IsTRNProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsTRNProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI186_CertificationCustomerRequirementDetails() As Global.CALNENIX.API.CertificationInfo.ICertificationCustomerRequirementDetails Implements Global.CALNENIX.API.ProductInfo.IProduct.CertificationCustomerRequirementDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI187_CertificationCodeList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.ProductInfo.IProduct.CertificationCodeList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI188_UploadBatchId() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.UploadBatchId
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private Property NI189_IsProductFileDeleteRequired() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsProductFileDeleteRequired
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' IsFNDProduct, FundRaisingProduct (NI191) and IsAccountSetupRequiredForFNDProduct (NI224)
        ''' all throw.
        ''' </summary>
        Private ReadOnly Property NI190_IsFNDProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsFNDProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI191_FundRaisingProduct() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.FundRaisingProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI192_ParentCampaignInfo() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingCampaign Implements Global.CALNENIX.API.ProductInfo.IProduct.ParentCampaignInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI193_ParentFundInfo() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingFund Implements Global.CALNENIX.API.ProductInfo.IProduct.ParentFundInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI194_OrderDetailMeetingAttendanceViewList() As Global.CALNENIX.API.OrderInfo.IOrderDetailMeetingAttendanceViewList Implements Global.CALNENIX.API.ProductInfo.IProduct.OrderDetailMeetingAttendanceViewList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI195_IsADVProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsADVProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI196_AdvertisingMediaInfo() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingMedia Implements Global.CALNENIX.API.ProductInfo.IProduct.AdvertisingMediaInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI197_AdvertisingProductDefaultInfo() As Global.CALNENIX.API.ApplicationInfo.IApplicationOrganizationUnitAdvertisingProdDefault Implements Global.CALNENIX.API.ProductInfo.IProduct.AdvertisingProductDefaultInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Agency commission and plain commission (NI098) flags both throw in both accessors.
        ''' </summary>
        Private Property NI198_EligibleForAgencyCommissionFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.EligibleForAgencyCommissionFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The related, web short, web long, description (NI199 to NI202) and thank-you (NI254)
        ''' text lists all throw when read.
        ''' </summary>
        Private ReadOnly Property NI199_RelatedTextList() As Global.CALNENIX.API.ProductInfo.IProductTextList Implements Global.CALNENIX.API.ProductInfo.IProduct.RelatedTextList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI200_WebShortTextList() As Global.CALNENIX.API.ProductInfo.IProductTextList Implements Global.CALNENIX.API.ProductInfo.IProduct.WebShortTextList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI201_WebLongTextList() As Global.CALNENIX.API.ProductInfo.IProductTextList Implements Global.CALNENIX.API.ProductInfo.IProduct.WebLongTextList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI202_ProductDescriptionTextList() As Global.CALNENIX.API.ProductInfo.IProductTextList Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductDescriptionTextList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Assigning an address through IProduct throws before the string is looked at.
        ''' </summary>
        Private Property NI203_ProductManagerEmail() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductManagerEmail
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI204_IsLinkedToAnAdvertisingMedia() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsLinkedToAnAdvertisingMedia
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI205_ProductReviewAdvertiserViewList() As Global.CALNENIX.API.ProductInfo.IProductReviewAdvertiserViewList Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductReviewAdvertiserViewList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI206_TotalAdvertiser() As Long Implements Global.CALNENIX.API.ProductInfo.IProduct.TotalAdvertiser
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI207_TotalAmount() As Decimal Implements Global.CALNENIX.API.ProductInfo.IProduct.TotalAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' IsDCDProduct, DCDProductInfo (NI209), DCDFiles (NI210) and DCDProduct (NI245) all throw.
        ''' </summary>
        Private ReadOnly Property NI208_IsDCDProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsDCDProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI209_DCDProductInfo() As Global.CALNENIX.API.ProductInfo.IProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.DCDProductInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI210_DCDFiles() As Global.CALNENIX.API.DigitalContentDeliveryInfo.IDigitalContentDeliverySetupList Implements Global.CALNENIX.API.ProductInfo.IProduct.DCDFiles
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private Property NI211_HasAssignedSalesRepFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.HasAssignedSalesRepFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI212_IsDonationFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsDonationFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' CurrencyLockCode pairs with its string form (NI214); both throw.
        ''' </summary>
        Private Property NI213_CurrencyLockCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.ProductInfo.IProduct.CurrencyLockCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI214_CurrencyLockCodeString() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.CurrencyLockCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI215_IsProductBeingCopied() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsProductBeingCopied
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI216_ProductLinkedAbstracts() As Global.CALNENIX.API.AbstractInfo.IAbstractSubmissionProductLinks Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductLinkedAbstracts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' OnePriceOnlyFlag and ExcludeFromDiscountFlag (NI218) both throw when read or set.
        ''' </summary>
        Private Property NI217_OnePriceOnlyFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.OnePriceOnlyFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI218_ExcludeFromDiscountFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.ExcludeFromDiscountFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PrimarySearchGroup and the read-only PrimarySearchGroupName (NI220) both throw.
        ''' </summary>
        Private Property NI219_PrimarySearchGroup() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.PrimarySearchGroup
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI220_PrimarySearchGroupName() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.PrimarySearchGroupName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI221_IsFACProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsFACProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI222_OptionProducts() As Global.CALNENIX.API.ProductInfo.IProducts Implements Global.CALNENIX.API.ProductInfo.IProduct.OptionProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI223_FoodServiceProducts() As Global.CALNENIX.API.ProductInfo.IProducts Implements Global.CALNENIX.API.ProductInfo.IProduct.FoodServiceProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI224_IsAccountSetupRequiredForFNDProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsAccountSetupRequiredForFNDProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI225_MobileControl() As Global.CALNENIX.API.ProductInfo.IProductMobileControl Implements Global.CALNENIX.API.ProductInfo.IProduct.MobileControl
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI226_MobileImage() As Global.CALNENIX.API.ProductInfo.IProductMobileImage Implements Global.CALNENIX.API.ProductInfo.IProduct.MobileImage
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI227_IsWebEnabled() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsWebEnabled
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' StarRatings, StarRatingSummary (NI229), HasStarRartingFlag (NI232) and
        ''' StarRatingAppropriateSummary (NI240) all throw.
        ''' </summary>
        Private ReadOnly Property NI228_StarRatings() As Global.CALNENIX.API.ProductInfo.IProductStarRatings Implements Global.CALNENIX.API.ProductInfo.IProduct.StarRatings
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI229_StarRatingSummary() As Global.CALNENIX.API.ProductInfo.IProductStarRatingSummaryView Implements Global.CALNENIX.API.ProductInfo.IProduct.StarRatingSummary
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI230_OrganizationUnit() As Global.CALNENIX.API.ApplicationInfo.IApplicationOrganizationUnit Implements Global.CALNENIX.API.ProductInfo.IProduct.OrganizationUnit
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI231_Organization() As Global.CALNENIX.API.ApplicationInfo.IApplicationOrganization Implements Global.CALNENIX.API.ProductInfo.IProduct.Organization
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI232_HasStarRartingFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.HasStarRartingFlag
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The multi-group members (NI233 to NI236) all throw, so grouping information cannot be
        ''' read through IProduct.
        ''' </summary>
        Private ReadOnly Property NI233_ProductMultiGroupOptions() As Global.CALNENIX.API.ProductInfo.IProductOptions Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductMultiGroupOptions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI234_TotalMultiGroupProducts() As Integer Implements Global.CALNENIX.API.ProductInfo.IProduct.TotalMultiGroupProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI235_MultiGroupLinkInfo() As Global.CALNENIX.API.ProductInfo.IProductOptions Implements Global.CALNENIX.API.ProductInfo.IProduct.MultiGroupLinkInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI236_LinkedToMultiGroupInfoText() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.LinkedToMultiGroupInfoText
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private Property NI237_IsUmbrellaProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsUmbrellaProduct
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI238_RelatedRoles() As Global.CALNENIX.API.ProductInfo.IProductRelatedRoles Implements Global.CALNENIX.API.ProductInfo.IProduct.RelatedRoles
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI239_IsIMSRoleEnabled() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsIMSRoleEnabled
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI240_StarRatingAppropriateSummary() As Global.CALNENIX.API.ProductInfo.IProductStarRatingAppropriateView Implements Global.CALNENIX.API.ProductInfo.IProduct.StarRatingAppropriateSummary
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI241_IsComponentOnlyStandingProduct() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsComponentOnlyStandingProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The three QuickInfo strings (NI242 to NI244) return no text, not even an empty string.
        ''' </summary>
        Private ReadOnly Property NI242_QuickInfoPriceRange() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.QuickInfoPriceRange
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI243_QuickInfoAvailability() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.QuickInfoAvailability
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI244_QuickInfoExtendedDescription() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.QuickInfoExtendedDescription
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI245_DCDProduct() As Global.CALNENIX.API.DigitalContentDeliveryInfo.IDigitalContentDeliveryProduct Implements Global.CALNENIX.API.ProductInfo.IProduct.DCDProduct
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI246_ProductImages() As Global.CALNENIX.API.ProductInfo.IProductImages Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductImages
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI247_ProductRelatedLinks() As Global.CALNENIX.API.ProductInfo.IProductRelatedLinks Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductRelatedLinks
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI248_IsMBROnlineAvailable() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsMBROnlineAvailable
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI249_ProductQuestions() As Global.CALNENIX.API.ApplicationInfo.IApplicationProductQuestions Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductQuestions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Long id property; the setter discards the value, so 0 and a real id behave the same.
        ''' </summary>
        Private Property NI250_MeetingBadgeConfigMasterId() As Long Implements Global.CALNENIX.API.ProductInfo.IProduct.MeetingBadgeConfigMasterId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' QuestionnaireTitle, QuestionnaireActiveFlag (NI252) and ProductQuestions (NI249) all
        ''' throw.
        ''' </summary>
        Private Property NI251_QuestionnaireTitle() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.QuestionnaireTitle
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI252_QuestionnaireActiveFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.QuestionnaireActiveFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI253_EligibleForFreeShipping() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.EligibleForFreeShipping
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI254_WebThankYouTextList() As Global.CALNENIX.API.ProductInfo.IProductTextList Implements Global.CALNENIX.API.ProductInfo.IProduct.WebThankYouTextList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The four card billing descriptions (NI255 to NI258) and IsCCBillingDescription (NI259)
        ''' all throw.
        ''' </summary>
        Private Property NI255_CCBillingDescription() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.CCBillingDescription
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI256_CCPhoneBillingDescription() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.CCPhoneBillingDescription
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI257_CCURLBillingDescription() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.CCURLBillingDescription
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI258_CCCityBillingDescription() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.CCCityBillingDescription
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI259_IsCCBillingDescription() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsCCBillingDescription
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI260_ProductSEO() As Global.CALNENIX.API.ProductInfo.IProductSEO Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductSEO
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private ReadOnly Property NI261_CanCommitMeetingCount() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.CanCommitMeetingCount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' UseProductClassConfTextFlag, OrderConfText (NI263), ProductClassText (NI264) and
        ''' IsProductClassTextAvailable (NI265) all throw.
        ''' </summary>
        Private Property NI262_UseProductClassConfTextFlag() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.UseProductClassConfTextFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Private Property NI263_OrderConfText() As String Implements Global.CALNENIX.API.ProductInfo.IProduct.OrderConfText
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        Private ReadOnly Property NI264_ProductClassText() As Global.CALNENIX.API.ProductInfo.IProductClassText Implements Global.CALNENIX.API.ProductInfo.IProduct.ProductClassText
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' IsProductClassTextAvailable throws rather than answering False, so it cannot be used as
        ''' a check before reading ProductClassText.
        ''' </summary>
        Private ReadOnly Property NI265_IsProductClassTextAvailable() As Boolean Implements Global.CALNENIX.API.ProductInfo.IProduct.IsProductClassTextAvailable
            Get
                Throw New NotImplementedException()
            End Get
        End Property

#End Region

    End Class

End Namespace
