' Numbers Past 0, Present 1, Future 2 and All 3 as plain values, not flags.
Namespace Enumerations.CommitteeInfo
Public Enum CommitteeTypeFilter
    Past
    Present
    Future
    All
End Enum
End Namespace
