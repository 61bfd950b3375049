' Declares the product list contract: typed Item, create, add and remove members, three Fill
' overloads, and product operations that start from a source IProduct. CopyProduct takes a source
' plus new parent product, code, name, description, dates, class and available date, followed by a
' long tail of optional switches and codes. The two ValidateProductBeforeCopy overloads take the
' same new identifiers and report through a String. UpdateFreeShippingFlag takes name/value
' criteria and a count-only switch and returns a Long.
Imports System.Collections.Specialized
Imports System.Runtime.InteropServices
Imports CALNENIX.Enumerations.ProductInfo.ProductInfoEnumerations

Namespace ProductInfo
''' <summary>
''' Interface for the Product Business Object list.
''' </summary>
Public Interface IProducts
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' As the Default property, list(0) makes the same call as list.Item(0).
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ProductInfo.IProduct

    Function CreateNew() As CALNENIX.API.ProductInfo.IProduct

    Function AddNew() As CALNENIX.API.ProductInfo.IProduct

    Function Add(ByVal Item As CALNENIX.API.ProductInfo.IProduct) As Integer

    ''' <summary>
    ''' Shadows hides the inherited Remove; callers holding an IBusinessObjectCollection reference
    ''' reach the base member instead.
    ''' </summary>
    Shadows Sub Remove(ByVal Item As CALNENIX.API.ProductInfo.IProduct)

    ''' <summary>
    ''' Overloads are chosen by argument type. Fill(12345) widens the Integer to Int64 and binds
    ''' here, while Fill("abc") binds to the keyword form. The three-String form takes AuthorsFlag
    ''' and ArticleFlag as Strings, not Booleans.
    ''' </summary>
    Sub Fill(ByVal ProductId As Int64)

    Sub Fill(ByVal Keyword As String)

    Sub Fill(ByVal Keyword As String, ByVal AuthorsFlag As String, ByVal ArticleFlag As String)

    ''' <summary>
    ''' VB compiles optional defaults into each call site, so changing a default here reaches
    ''' callers only after they are rebuilt. Boolean switches default to False and String codes to
    ''' Nothing. RecognitionDateNew defaults to Date.MinValue, since a Date cannot be Nothing.
    ''' CreateProductRelationship defaults to SubscriptionMedia.PrintOnly. With this many positional
    ''' optionals, named arguments such as CopyRate:=True keep values from landing in the wrong
    ''' slot.
    ''' </summary>
    Function CopyProduct(ByVal SourceProduct As CALNENIX.API.ProductInfo.IProduct, ByVal ParentProductNew As String,
                          ByVal ProductCodeNew As String, ByVal FullProductNameNew As String, ByVal ProdDescNew As String,
                          ByVal StartDateNew As Date, ByVal EndDateNew As Date, ByVal ProductClassCodeNew As String,
                          ByVal AvailableDateNew As Date,
                          Optional ByVal CopyRate As Boolean = False,
                          Optional ByVal CopySubscriptionBenefit As Boolean = False,
                          Optional ByVal CopyCancellation As Boolean = False,
                          Optional ByVal CopyShipping As Boolean = False,
                          Optional ByVal CopyComponents As Boolean = False,
                          Optional ByVal CopyWebTextInfo As Boolean = False,
                          Optional ByVal CopySubIssues As Boolean = False,
                          Optional ByVal DefaultSysAccts As Boolean = False,
                          Optional ByVal ImpMaskOnSysAccts As Boolean = False,
                          Optional ByVal CopyRevenueAccounts As Boolean = False,
                          Optional ByVal ImpMasksOnRevenueAccts As Boolean = False,
                          Optional ByVal CopySubproducts As Boolean = False,
                          Optional ByVal CopyRequirements As Boolean = False,
                          Optional ByVal GLAccountMask As String = Nothing,
                          Optional ByVal MBRLevel2New As String = Nothing,
                          Optional ByVal MBRLevel3New As String = Nothing,
                          Optional ByVal CopyLocation As Boolean = False,
                          Optional ByVal CopyXBTBoothInv As Boolean = False,
                          Optional ByVal AssociatedProductTypeCode As String = Nothing,
                          Optional ByVal AdTypeCode As String = Nothing,
                          Optional ByVal AdSizeCode As String = Nothing,
                          Optional ByVal AdColorWebMedia As String = Nothing,
                          Optional ByVal AdPremiumPostionCode As String = Nothing,
                          Optional ByVal InvoiceRuleCode As String = Nothing,
                          Optional ByVal MembersOnly As Boolean = False,
                          Optional ByVal EligibleForSalesCom As Boolean = False,
                          Optional ByVal EligibleForAgencyCom As Boolean = False,
                          Optional ByVal RequiresContract As Boolean = False,
                          Optional ByVal IncludePCTFeeSurchargeCalculation As Boolean = False,
                          Optional ByVal UseAdvRateCardPrice As Boolean = False,
                          Optional ByVal PctFeeProduct As Boolean = False,
                          Optional ByVal CopyLinkedCustomer As Boolean = False,
                          Optional ByVal CreateProductRelationship As SubscriptionMedia = SubscriptionMedia.PrintOnly,
                          Optional ByVal CopyEbusinessControls As Boolean = False,
                          Optional ByVal CopyCategoriesAndKeywords As Boolean = False,
                          Optional ByVal CopyRelationships As Boolean = False,
                          Optional ByVal CopyPaymentSchedules As Boolean = False, Optional ByVal RecognitionMethodCodeNew As String = Nothing,
                          Optional ByVal RecognitionDateNew As Date = Nothing, Optional ByVal CopyQuestionnaire As Boolean = False, Optional ByVal CopyImages As Boolean = False, Optional ByVal CopyRotatingImages As Boolean = False, Optional ByVal IsRepeatingMeeting As Boolean = False) As Integer

    ''' <summary>
    ''' This method and CreateNewXBTProduct take only the source product, so unlike CopyProduct they
    ''' receive no new codes, names or dates.
    ''' </summary>
    Function CreateNewProductForMeeting(ByVal SourceProduct As CALNENIX.API.ProductInfo.IProduct) As CALNENIX.API.ProductInfo.IProduct

    ''' <summary>
    ''' The parameters repeat CopyProduct's new identifiers, dates, membership levels and mask
    ''' settings, and the result is a String rather than CopyProduct's Integer.
    ''' </summary>
    Function ValidateProductBeforeCopy(ByVal SourceProduct As CALNENIX.API.ProductInfo.IProduct,
                                      ByVal ParentProductNew As String, ByVal ProductCodeNew As String,
                                      ByVal FullProductNameNew As String, ByVal ProdDescNew As String,
                                      ByVal StartDateNew As Date, ByVal EndDateNew As Date,
                                      ByVal MBRLevel2New As String, ByVal MBRLevel3New As String,
                                      ByVal ImpMaskOnSysAccts As Boolean,
                                      ByVal ImpMasksOnRevenueAccts As Boolean,
                                      ByVal GLAccountMask As String) As String

    Function CreateNewXBTProduct(ByVal SourceProduct As CALNENIX.API.ProductInfo.IProduct) As CALNENIX.API.ProductInfo.IProduct

    ''' <summary>
    ''' This overload adds product type, ad type, ad size and ad premium position codes, matching
    ''' CopyProduct's AssociatedProductTypeCode, AdTypeCode, AdSizeCode and AdPremiumPostionCode.
    ''' Its revenue-mask parameter is named ImpMaskOnRevenueAccts, not ImpMasksOnRevenueAccts as in
    ''' the first overload, which matters for calls that use named arguments.
    ''' </summary>
    Function ValidateProductBeforeCopy(ByVal SourceProduct As CALNENIX.API.ProductInfo.IProduct,
                                      ByVal ParentProductNew As String, ByVal ProductCodeNew As String,
                                      ByVal FullProductNameNew As String, ByVal ProdDescNew As String,
                                      ByVal StartDateNew As Date, ByVal EndDateNew As Date,
                                      ByVal MBRLevel2New As String, ByVal MBRLevel3New As String,
                                      ByVal ImpMaskOnSysAccts As Boolean,
                                      ByVal ImpMaskOnRevenueAccts As Boolean,
                                      ByVal GLAccountMask As String, ByVal ProductTypeCode As String, ByVal AdTypeCode As String, ByVal AdSizeCode As String,
                                      ByVal AdPremiumPositionCode As String) As String

    ''' <summary>
    ''' A NameValueCollection can hold several values under one key, and keys compare
    ''' case-insensitively when it is built with the default constructor. The Long result is the
    ''' only output.
    ''' </summary>
    Function UpdateFreeShippingFlag(ByVal args As NameValueCollection, ByVal countOnly As Boolean) As Long
End Interface
End Namespace
