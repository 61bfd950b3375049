' Gives Ascending the value 0, which is the default, and Descending the value 1.
Namespace Enumerations
Public Enum SortDirection
    Ascending
    Descending
End Enum
End Namespace
