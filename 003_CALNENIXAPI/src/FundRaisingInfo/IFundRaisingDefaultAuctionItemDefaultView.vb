' Declares auction item default settings for an event detail within an organization and
' organization unit, covering minimum and guaranteed bid percentages, number of bid lines, taxable
' and special taxable flags and map category and type codes, plus a list contract filled by the
' default's id.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingDefaultAuctionItemDefaultView
        Inherits IBusinessObject
        Property FundRaisingAuctionItemDefaultId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property FundRaisingEventDetailId As Long
        Property MapCategoryCode As ICode
        Property MapCategoryCodeString As String
        ''' <summary>
        ''' Both bid percentages are Decimal and BidLines is an Integer; the interface fixes no
        ''' range or scale for them.
        ''' </summary>
        Property MinBidPercent As Decimal
        Property GtdBidPercent As Decimal
        Property BidLines As Integer
        Property TaxableFlag As Boolean
        Property SpecialTaxableFlag As Boolean
        Property MapTypeCode As ICode
        Property MapTypeCodeString As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
    End Interface

    Public Interface IFundRaisingDefaultAuctionItemDefaultViewList
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingDefaultAuctionItemDefaultView
        Function CreateNew() As IFundRaisingDefaultAuctionItemDefaultView
        Function AddNew() As IFundRaisingDefaultAuctionItemDefaultView
        Function Add(Item As IFundRaisingDefaultAuctionItemDefaultView) As Integer
        Sub Remove(Item As IFundRaisingDefaultAuctionItemDefaultView)
        Sub Fill(FundRaisingAuctionItemDefaultId As Long)
    End Interface
End Namespace
