' Defines flags with IfNull 1, IfMatch 2, their union IfNullOrMatch 3, and Always 4.
Namespace Enumerations
<Flags()>
Public Enum ValuePropogationFlags
    None = 0
    IfNull = 2 ^ 0
    IfMatch = 2 ^ 1
    IfNullOrMatch = IfNull Or IfMatch
    Always = 2 ^ 2
End Enum
End Namespace
