Namespace Enumerations
''' <summary>
''' None is 0 and the default, and All is 4; ExactQueryDeferred follows it.
''' </summary>
Public Enum CollectionFillModeEnum
    None
    Manual
    KeysOnly
    OnDemand
    All
    ExactQueryDeferred
End Enum
End Namespace
