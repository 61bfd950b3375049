' Links a product to an option product and describes the option with two code and subcode pairs,
' each as ICode and String. The read-only ProductInfo and OptionProductInfo return both products.
' The option product is also named by parent product and code strings. SetOptionValues takes two
' option strings and returns a Boolean.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductOption
    Inherits IBusinessObject
    ''' <summary>
    ''' ProductOptionId is Decimal, while the product ids beside it are Long.
    ''' </summary>
    Property ProductOptionId As Decimal
    Property ProductId As Long
    Property OptionProductId As Long
    Property ProductOption1Code As Core.ICode
    Property ProductOption1CodeString As String
    Property ProductOption1Subcode As Core.ICode
    Property ProductOption1SubcodeString As String
    Property ProductOption2Code As Core.ICode
    Property ProductOption2CodeString As String
    Property ProductOption2Subcode As Core.ICode
    Property ProductOption2SubcodeString As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long

    ReadOnly Property ProductInfo As IProduct
    ReadOnly Property OptionProductInfo As IProduct
    Property OptionParentProduct As String
    Property OptionProductCode As String
    Property OptionProductDescription As String
    ''' <summary>
    ''' If the parent product and the option product are the same product id, the option products is not valid.
    ''' </summary>
    ''' <value></value>
    Property OptionProductValidFlag As Boolean

    Function SetOptionValues(ByVal Option1 As String, ByVal Option2 As String) As Boolean
End Interface
End Namespace
