' Declares one component of an event product, linked to it by FundRaisingEventProductId, with a
' type code pair, a Long Quantity and a Decimal UnitFairMarketValueAmount.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventProductComponent
    Inherits IBusinessObject
    Property FundRaisingEventProductComponentId() As Long
    Property FundRaisingEventProductId() As Long
    Property ComponentName() As String
    Property ComponentTypeCode() As ICode
    Property ComponentTypeCodeString() As String
    Property Quantity() As Long
    Property UnitFairMarketValueAmount() As Decimal
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property FundRaisingEventProductInfo() As IFundRaisingEventProduct
End Interface

End Namespace
