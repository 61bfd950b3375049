' Declares a product offered for an event detail, linked by FundRaisingEventDetailId and
' FundRaisingEventProductMapId to a detail and a product map. It carries pricing (fixed-price
' flag, default price, fair market value), tax flags, type and display code pairs, and a
' MaxQuantity. Components are reached through two properties of the same collection type and as a
' String.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventProduct
    Inherits IBusinessObject
    Property FundRaisingEventProductId() As Long
    Property FundRaisingEventDetailId() As Long
    Property FundRaisingEventProductMapId() As Long
    Property ProductId() As Long
    Property LongDescription() As String
    Property ComponentOnlyFlag() As Boolean
    Property TaxableFlag() As Boolean
    Property SpecialTaxableFlag() As Boolean
    Property EventProductTypeCode() As ICode
    Property EventProductTypeCodeString() As String
    Property FixedPriceFlag() As Boolean
    Property DefaultPriceAmount() As Decimal
    Property FairMarketValueAmount() As Decimal
    Property ProductName() As String
    Property DisplayTypeCode() As ICode
    Property DisplayTypeCodeString() As String
    Property MaxQuantity() As Long
    Property CanPurchaseOnlineFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property EventDetailInfo() As IFundRaisingEventDetail
    ReadOnly Property EventProductMapInfo() As IFundRaisingEventProductMap
    ''' <summary>
    ''' ProductComponents and FundRaisingEventProductComponents share the
    ''' IFundRaisingEventProductComponents type; ProductComponentsString is a ReadOnly String.
    ''' </summary>
    ReadOnly Property ProductComponents() As IFundRaisingEventProductComponents
    ReadOnly Property ProductComponentsString As String
    ReadOnly Property FundRaisingEventProductComponents() As IFundRaisingEventProductComponents
End Interface

End Namespace
