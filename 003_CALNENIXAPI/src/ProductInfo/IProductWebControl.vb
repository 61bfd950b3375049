' Declares the web storefront settings of one product. These cover display and purchase flags;
' e-commerce, promotion, feature and group-sale dates; group comparison prices; a shipping message
' code; and three image slots (default, Alt1, Alt2), each with large and small file names, bytes
' and alt text. WebShortText and WebLongText return IProductText objects, which refer back through
' WebControlInfo.
Namespace ProductInfo
''' <summary>
''' Interface for the Web Controls Business Object.
''' </summary>
Public Interface IProductWebControl
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ProductId() As Int64

    Property ActiveFlag() As Boolean

    Property TaxableFlag() As Boolean

    Property AddToCartFlag() As Boolean

    Property EcommerceFlag() As Boolean

    Property EcommerceBeginDate() As Date

    Property EcommerceEndDate() As Date

    ''' <summary>
    ''' These Int64 ids sit beside the read-only WebLongText and WebShortText objects below, and
    ''' nothing in this contract ties the ids to those objects.
    ''' </summary>
    Property WebLongTextId() As Int64

    Property WebShortTextId() As Int64

    Property SmallImageFileName() As String

    Property LargeImageFileName() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    Property MembersOnlyFlag() As Boolean

    Property ProductUrl() As String

    ReadOnly Property DefaultRateStructure() As String

    ReadOnly Property DefaultRateCode() As String

    ''' <summary>
    ''' Date cannot hold Nothing, so an unset promotion or feature window reads as Date.MinValue.
    ''' </summary>
    Property SpecialPromoBeginDate() As Date

    Property SpecialPromoEndDate() As Date
    Property SpecialFeatureBeginDate() As Date
    Property SpecialFeatureEndDate() As Date
    Property SpecialPromoFlag() As Boolean
    Property SpecialPromoSort() As Integer
    Property SpecialFeatureFlag() As Boolean
    Property SpecialFeatureSort() As Integer
    Property GraphicOnlyFlag() As Boolean
    Property RandomDisplayCounter() As Int32
    Property RequireLoginForPurchase() As Boolean
    Property AllowBillMeFlag() As Boolean
    ReadOnly Property WebShortText() As IProductText
    ReadOnly Property Product() As IProduct
    ReadOnly Property WebLongText() As IProductText
    ''' <summary>
    ''' Callers can set these update and delete flags directly, apart from SetProductImage and
    ''' ClearProductImage.
    ''' </summary>
    Property IsLargeImageUpdateRequired() As Boolean
    Property IsSmallImageUpdateRequired() As Boolean
    Property IsLargeImageDeleteRequired() As Boolean
    Property IsSmallImageDeleteRequired() As Boolean
    Property SmallImageFullPath() As String
    Property LargeImageFullPath() As String
    Property DisplayGroupSalePriceFlag() As Boolean
    Property MinimumGroupListComparisonPrice() As Decimal
    Property MaximumGroupListComparisonPrice() As Decimal
    Property MinimumGroupMemberComparisonPrice() As Decimal
    Property MaximumGroupMemberComparisonPrice() As Decimal
    Property GroupSaleEndDate() As Date
    Property WebShippingMessageCode() As Core.ICode
    Property WebShippingMessageCodeString() As String

    ''' <summary>
    ''' Both methods take only the text and return an IProductText, so the caller supplies neither a
    ''' text type nor a language here.
    ''' </summary>
    Function AddShortText(ByVal Text As String) As IProductText
    Function AddLongText(ByVal Text As String) As IProductText

    ''' <summary>
    ''' The image slot is chosen through Enumerations.ProductImageType, and the Boolean result is
    ''' the only outcome returned.
    ''' </summary>
    Function SetProductImage(ByVal ImagePath As String, ByVal ImageType As Enumerations.ProductImageType) As Boolean

    Function ClearProductImage(ByVal ImageType As Enumerations.ProductImageType) As Boolean

    Function LoadImageBytes() As Boolean


    ''' <summary>
    ''' Six byte arrays cover the large and small image of each slot. LoadImageBytes, above, takes
    ''' no arguments and returns only a Boolean.
    ''' </summary>
    Property DefaultLargeImageBytes() As Byte()
    Property DefaultSmallImageBytes() As Byte()
    Property Alt1LargeImageBytes() As Byte()
    Property Alt1SmallImageBytes() As Byte()
    Property Alt2LargeImageBytes() As Byte()
    Property Alt2SmallImageBytes() As Byte()

    Property Alt1LargeImageFileName() As String
    Property Alt1SmallImageFileName() As String
    Property Alt2LargeImageFileName() As String
    Property Alt2SmallImageFileName() As String

    Property ShippableFlag() As Boolean
    Property AllowGroupPurchase() As Boolean
    Property ShowEmployeesToNonManagersFlag() As Boolean
    Property DefaultImageAltText() As String
    Property Alt1ImageAltText() As String
    Property Alt2ImageAltText() As String

End Interface
End Namespace
