' Numbers Value 0, Lookup 1 and Relationship 3, with DataValue as an alias equal to Value.
Namespace Enumerations
Public Enum PropertyTypeEnum
    Value
    Lookup
    Relationship = 3
    DataValue = Value
End Enum
End Namespace
