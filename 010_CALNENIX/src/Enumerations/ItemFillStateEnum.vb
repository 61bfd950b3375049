' Numbers None 0, Key 1 and All 2 in declared order.
Namespace Enumerations
Public Enum ItemFillStateEnum
    None
    Key
    All
End Enum
End Namespace
