' Numbers Appointment 0, Nomination 1 and Suggestion 2 in declared order.
Namespace Enumerations.CommitteeInfo
Public Enum CommitteeNominationStatus
    Appointment
    Nomination
    Suggestion
End Enum
End Namespace
