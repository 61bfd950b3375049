' Numbers five adjustment kinds, from AdjustRevenue as 0 to AdjustRevenueToZero as 4.
Namespace Enumerations.AccountingInfo
Public Enum AdjustmentType
    AdjustRevenue
    TradeForServices
    SpaceCredits
    WriteOff
    AdjustRevenueToZero
End Enum
End Namespace
