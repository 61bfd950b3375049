' Typed collection of IFundRaisingAuctionItemView rows. Each Shadows member replaces the untyped
' IBusinessObjectCollection member, so callers get view objects without casting; unlike its
' sibling collections it declares no Fill.
Option Strict Off
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingAuctionItemViewList
    Inherits IBusinessObjectCollection
    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAuctionItemView
    Shadows Function AddNew() As IFundRaisingAuctionItemView
    Shadows Function CreateNew() As IFundRaisingAuctionItemView
    Shadows Function Add(ByVal Item As IFundRaisingAuctionItemView) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingAuctionItemView)

End Interface
End Namespace
