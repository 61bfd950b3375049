' Declares the contract for one product map entry, which ties a fund-raising event detail id to a
' product id. Read-only properties expose the linked detail, product, budget details, auction
' items and event products. The category, subcategory and type each come as an ICode plus a String
' property, and ICodeList properties hold the category and type choices.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProductMap
        Inherits IBusinessObject

#Region " Properties "

        Property FundRaisingEventDetailId() As Long

        Property ProductId() As Long

        Property MapDescription() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ''' <summary>
        ''' ConcurrencyId has no setter here, like the audit fields above it, so callers cannot
        ''' change it through this interface.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property AuctionItems() As IFundRaisingAuctionItems

        ReadOnly Property MappedProduct() As IProduct

        Property MapCategoryCode() As ICode

        Property MapCategoryCodeString() As String

        Property MapTypeCode() As ICode

        Property MapTypeCodeString() As String

        ReadOnly Property EventDetailInfo() As IFundRaisingEventDetail

        ReadOnly Property MapCategoryCodeList() As ICodeList

        ReadOnly Property BudgetDetails() As IFundRaisingEventBudgetDetails

        ReadOnly Property MapTypeCodeList() As ICodeList

        ReadOnly Property EventName() As String

        Property FundRaisingEventProductMapId() As Long

        ReadOnly Property EventProducts() As IFundRaisingEventProducts

        Property WebDefaultDonationFlag() As Boolean

        Property WebEnabledFlag() As Boolean

        Property MapCategorySubcode As ICode

        Property MapCategorySubcodeString As String
#End Region 'Properties

    End Interface

End Namespace
