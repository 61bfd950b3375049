' Gives AM the value 0, which is the default, and PM the value 1.
Namespace Enumerations
Public Enum AMPM_TIME
    AM
    PM
End Enum
End Namespace
