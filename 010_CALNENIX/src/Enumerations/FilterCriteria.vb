' Gives All the value 0, which is the default, and PrimaryKeyOnly the value 1.
Namespace Enumerations
Public Enum FilterCriteria
    All
    PrimaryKeyOnly
End Enum
End Namespace
