' Gives WinForm the value 0, which is the default, and WebForm the value 1.
Namespace Enumerations.Configuration
Public Enum FormType
    WinForm
    WebForm
End Enum
End Namespace
