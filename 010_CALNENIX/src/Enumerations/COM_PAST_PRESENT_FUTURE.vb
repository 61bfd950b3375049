' Numbers PAST 0, PRESENT 1, FUTURE 2 and SHOWALL 3 as plain values, not flags.
Namespace Enumerations
Public Enum COM_PAST_PRESENT_FUTURE
    PAST
    PRESENT
    FUTURE
    SHOWALL
End Enum
End Namespace
