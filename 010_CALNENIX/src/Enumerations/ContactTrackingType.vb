' Numbers six tracking modes 0 to 5, Resolved first and Empty last.
Namespace Enumerations
Public Enum ContactTrackingType
    Resolved
    Unresolved
    DisplayAll
    ByActivityID
    UnresolvedByUserID
    Empty
End Enum
End Namespace
