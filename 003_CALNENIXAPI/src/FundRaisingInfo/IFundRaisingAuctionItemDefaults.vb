Option Strict Off
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
''' <summary>
''' Collection of IFundRaisingAuctionItemDefaults
''' Item Default Values Assigned to Auction Templates from which Items will be Derived
''' </summary>
Public Interface IFundRaisingAuctionItemDefaults
    Inherits IBusinessObjectCollection
    ''' <summary>
    ''' Shadows hides the base collection members of the same name, so callers get typed auction
    ''' item defaults instead of the base item type.
    ''' </summary>
    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAuctionItemDefault
    Shadows Function AddNew() As IFundRaisingAuctionItemDefault
    Shadows Function CreateNew() As IFundRaisingAuctionItemDefault
    Shadows Function Add(ByVal Item As IFundRaisingAuctionItemDefault) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingAuctionItemDefault)
    ''' <summary>
    ''' Fill loads by a single Long id.
    ''' </summary>
    Sub Fill(ByVal FundRaisingAuctionItemDefaultId As Long)
End Interface
End Namespace
