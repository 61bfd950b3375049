' Mobile settings for a product: begin and end dates, long and short text and a product URL. It
' also has a read-only mobile image, small and large image sizes, and audit values.
Imports CALNENIX.API.Core

Namespace ProductInfo
Public Interface IProductMobileControl
    Inherits IBusinessObject

    Property ProductId As Long
    Property MobileBeginDate As Date
    Property MobileEndDate As Date
    Property MobileLongText As String
    Property MobileShortText As String
    Property ProductUrl As String
    ''' <summary>
    ''' ActiveFlag is a read-only String here, not a Boolean as in sibling records.
    ''' </summary>
    ReadOnly Property ActiveFlag As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property MobileImage As IProductMobileImage
    ReadOnly Property SmallImageHeight As Integer
    ReadOnly Property SmallImageWidth As Integer
    ReadOnly Property LargeImageHeight As Integer
    ReadOnly Property LargeImageWidth As Integer
    ReadOnly Property Product As IProduct
End Interface
End Namespace
