' Declares default settings for auction items and their collection, which Fill loads from a single
' FundRaisingAuctionItemDefaultId. A default holds OrganizationId, OrganizationUnitId,
' FundRaisingEventDetailId and the map category code and subcode. These are the same event detail
' and category fields that IFundRaisingAuctionItem carries.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingAuctionItemDefaults
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAuctionItemDefault
        Function CreateNew() As IFundRaisingAuctionItemDefault
        Overloads Function AddNew() As IFundRaisingAuctionItemDefault
        Overloads Function Add(ByVal Item As IFundRaisingAuctionItemDefault) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingAuctionItemDefault)

        Overloads Sub Fill(ByVal FundRaisingAuctionItemDefaultId As Long)

    End Interface

    Public Interface IFundRaisingAuctionItemDefault
        Inherits IBusinessObject

        Property FundRaisingAuctionItemDefaultId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property FundRaisingEventDetailId() As Long
        Property MapCategoryCode() As ICode
        Property MapCategoryCodeString() As String
        Property MapCategorySubcode() As ICode
        Property MapCategorySubcodeString() As String
        ''' <summary>
        ''' MinBidPercent and GuaranteedBidPercent are Decimal and BidLines is Integer; the contract
        ''' sets no range for any of them.
        ''' </summary>
        Property MinBidPercent() As Decimal
        Property GuaranteedBidPercent() As Decimal
        Property BidLines() As Integer
        Property TaxableFlag() As Boolean
        Property SpecialTaxableFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        'Form Fields
        ReadOnly Property MapCategoryCodeList() As ICodeList

        'Lookups
        Property MapTypeCode() As ICode
        ''' <summary>
        ''' MapTypeCode and its String twin are settable, while MapTypeCodeList, like
        ''' MapCategoryCodeList, is read-only.
        ''' </summary>
        Property MapTypeCodeString() As String
        ReadOnly Property MapTypeCodeList() As ICodeList

    End Interface

End Namespace
