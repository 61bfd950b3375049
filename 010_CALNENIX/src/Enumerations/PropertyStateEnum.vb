' Defines flags where Filled is 1 (2^0) and Changed is 2 (2^1), which combine to 3.
Namespace Enumerations
<Flags()>
Public Enum PropertyStateEnum
    None = 0
    Filled = 2 ^ 0
    Changed = 2 ^ 1
End Enum
End Namespace
