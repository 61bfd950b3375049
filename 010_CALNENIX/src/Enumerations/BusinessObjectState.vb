' Stores six states as Short powers of two, 1 through 32, and no member equals zero.
Namespace Enumerations
Public Enum BusinessObjectState As Short
    Detached = 1
    Unchanged = 2
    Added = 4
    Deleted = 8
    Modified = 16
    Empty = 32
End Enum
End Namespace
