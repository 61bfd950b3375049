' Typed collection of IFundRaisingAuctionItem objects over IBusinessObjectCollection. Its Shadows
' members return the item type, and Fill takes a single Long auction item id as its only load key.
Option Strict Off
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingAuctionItems
    Inherits IBusinessObjectCollection
    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAuctionItem
    Shadows Function AddNew() As IFundRaisingAuctionItem
    Shadows Function CreateNew() As IFundRaisingAuctionItem
    Shadows Function Add(ByVal Item As IFundRaisingAuctionItem) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingAuctionItem)
    Sub Fill(ByVal FundRaisingAuctionItemId As Long)
End Interface
End Namespace
