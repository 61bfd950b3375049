' Numbers None 0, which is the default, then Left 1 and Right 2.
Namespace Enumerations
Public Enum StringPaddingDirectionEnum
    None
    Left
    Right
End Enum
End Namespace
