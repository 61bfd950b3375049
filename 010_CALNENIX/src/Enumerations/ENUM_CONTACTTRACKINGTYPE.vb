' Numbers six tracking modes 0 to 5, Resolved first and GETEMPTYRECORD last.
Namespace Enumerations
Public Enum ENUM_CONTACTTRACKINGTYPE
    Resolved
    Unresolved
    DISPLAYALL
    GETBYACTIVITYID
    UNRESOLVED_BY_USERID
    GETEMPTYRECORD
End Enum
End Namespace
