Namespace Enumerations
''' <summary>
''' None is 0 and the default, and All is the highest value, 4.
''' </summary>
Public Enum CollectionFillModeEnum
    None
    Manual
    KeysOnly
    OnDemand
    All
End Enum
End Namespace
