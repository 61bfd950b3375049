' Assigns falling values, LoadPriorityOne 6, Two 4 and Three 2, so no member is zero.
Namespace Enumerations
Public Enum DatabasePropertyLoadPriority
    LoadPriorityOne = 6
    LoadPriorityTwo = 4
    LoadPriorityThree = 2
End Enum
End Namespace
