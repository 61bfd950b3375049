' Numbers LIMITED 0, UNLIMITED 1 and MIXED 2 in declared order.
Namespace Enumerations.MarketingInfo
Public Enum UsageLimitCode
    LIMITED
    UNLIMITED
    MIXED
End Enum
End Namespace
