' Gives IDE the value 0, which is the default, and Release the value 1.
Namespace Enumerations
Public Enum ServiceStartMode
    IDE
    Release
End Enum
End Namespace
