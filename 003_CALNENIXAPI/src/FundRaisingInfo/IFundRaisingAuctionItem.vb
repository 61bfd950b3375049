' Declares the auction items of a fund raising event and their collection, which Fill loads from a
' single FundRaisingAuctionItemId. Each item names its event detail and product map by Long ids,
' with the read-only EventDetailInfo and ProductMapInfo beside them. It carries bid amounts and
' category and type codes. It exposes its components through a read-only
' IFundRaisingAuctionItemComponents collection whose members point back to the item.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingAuctionItems
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAuctionItem
        Function CreateNew() As IFundRaisingAuctionItem
        Overloads Function AddNew() As IFundRaisingAuctionItem
        Overloads Function Add(ByVal Item As IFundRaisingAuctionItem) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingAuctionItem)

        Overloads Sub Fill(ByVal FundRaisingAuctionItemId As Long)
    End Interface

    Public Interface IFundRaisingAuctionItem
        Inherits IBusinessObject

        Property FundRaisingAuctionItemId() As Long
        Property FundRaisingEventDetailId() As Long
        ''' <summary>
        ''' The map category, subcode, auction type, map type and auction item type codes all follow
        ''' the ICode plus String pairing. Of these, MapCategoryCode and AuctionTypeCode also have a
        ''' read-only ICodeList.
        ''' </summary>
        Property MapCategoryCode() As ICode
        Property MapCategoryCodeString() As String
        Property MapCategorySubcode() As ICode
        Property MapCategorySubcodeString() As String
        ReadOnly Property Tax1CategoryCodeList() As ICodeList
        ReadOnly Property Tax2CategoryCodeList() As ICodeList
        ReadOnly Property MapCategoryCodeList() As ICodeList
        ''' <summary>
        ''' These declarations omit the parentheses, which in Visual Basic is the same as the
        ''' empty-parenthesis form used above.
        ''' </summary>
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property CatalogName As String
        Property CatalogNumber As String
        Property AuctionTypeCode() As ICode
        Property AuctionTypeCodeString() As String
        ''' <summary>
        ''' The five bid and price amounts are independent settable Decimals; this contract enforces
        ''' no ordering between them, such as a minimum below a guaranteed amount.
        ''' </summary>
        Property StartingBidAmount() As Decimal
        Property MinBidAmount() As Decimal
        Property MinRaiseAmount() As Decimal
        Property GuaranteedBidAmount() As Decimal
        Property SoldPriceAmount() As Decimal
        Property TaxableFlag() As Boolean
        Property SetupConfiguration() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property ImageUrl() As String
        Property FundRaisingEventProductMapId As Long
        ReadOnly Property ProductMapInfo As IFundRaisingEventProductMap
        ReadOnly Property EventDetailInfo As IFundRaisingEventDetail
        Property MapTypeCode() As ICode
        Property MapTypeCodeString() As String
        'Form Field
        ReadOnly Property AuctionTypeCodeList() As ICodeList

        'Lookup Fields
        Property AuctionTypeCodeValue() As String
        Property AuctionItemName() As String
        Property AuctionItemNameExtended() As String
        Property AuctionItemDescription() As String
        Property FairMarketValue As Decimal
        Property SpecialTaxableFlag As Boolean
        Property PrimarySearchGroup As String
        Property FundRaisingEventMasterId As Long
        Property LongDescription As String
        Property AuctionItemTypeCode As ICode
        Property AuctionItemTypeCodeString As String
        Property WordedValue As String
        Property FundRaisingEventRegistrantId As Long
        ''' <summary>
        ''' FundRaisingAuctionItemComponents has no setter. Each of its items exposes
        ''' FundRaisingAuctionItemInfo of this type, so the two interfaces refer to each other.
        ''' </summary>
        ReadOnly Property FundRaisingAuctionItemComponents() As IFundRaisingAuctionItemComponents
        Property ProductId As Long
        Property WebEnabledFlag As Boolean
        ReadOnly Property AuctionTypeIcon As String

    End Interface

End Namespace
