' Gives Copy the value 0, which is the default, and Actual the value 1.
Namespace Enumerations.Configuration
Public Enum ConfigurationCacheType
    Copy
    Actual
End Enum
End Namespace
