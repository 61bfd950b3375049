' Declares a read-only view of an event prize. It pairs the prize's description, level amount,
' notification percent and validity dates with an event detail id and event name.
Namespace FundRaisingInfo
Public Interface IFundRaisingPrizeEventView
    Inherits CALNENIX.API.Core.IBusinessObject

    ReadOnly Property FundRaisingEventPrizeId() As Long
    ReadOnly Property PrizeDescription() As String
    ReadOnly Property AmountRequiredFlag() As Boolean
    ReadOnly Property NotificationPercent() As Decimal
    ReadOnly Property FundRaisingEventDetailId() As Long
    ReadOnly Property EventName() As String
    ReadOnly Property PrizeLevelAmount() As Decimal
    ReadOnly Property ValidToDate() As Date
    ReadOnly Property ValidFromDate() As Date

End Interface
End Namespace
