' Read-only view of an auction item row. It exposes the item's organization keys, catalog data and
' bid amounts. Alongside these are writable New* properties, through which a caller enters new bid
' values next to the values being viewed. AuctionItemList links the view to an
' IFundRaisingAuctionItems collection.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingAuctionItemView
    Inherits IBusinessObject

    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property AuctionItemId() As String
    ReadOnly Property EventDetailId() As String
    ReadOnly Property MapCategory() As String
    ReadOnly Property MapType() As String
    ReadOnly Property ProcurementItem() As String
    ReadOnly Property CatalogName() As String
    ReadOnly Property CatalogNumber() As String
    ''' <summary>
    ''' The auction type comes in two forms, an ICode object and its string. Codes are paired this
    ''' way throughout the namespace.
    ''' </summary>
    ReadOnly Property AuctionTypeCode() As ICode
    ReadOnly Property AuctionTypeCodeString() As String
    ReadOnly Property StartingBidAmount() As Decimal
    ReadOnly Property MinBidAmount() As Decimal
    ReadOnly Property GuaranteedBidAmount() As String

    '****************************************************************************************
    'Enter New Bid Info
    '****************************************************************************************
    Property NewBidPercentage() As Decimal
    Property NewGtdBidPercentage() As Decimal
    Property NewCatalogNumber() As String
    Property NewCatalogName() As String
    Property NewMinBidAmount() As Decimal
    Property NewGtdBidAmount() As Decimal

    ReadOnly Property AuctionItemList() As IFundRaisingAuctionItems

End Interface
End Namespace
