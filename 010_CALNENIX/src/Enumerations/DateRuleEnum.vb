' Combines bit flags Past 1, Present 2 and Future 4; None and Any both equal 0, and All equals 7.
Namespace Enumerations
<Flags>
Public Enum DateRuleEnum
    None = 0
    [Any] = 0
    Past = 1
    Present = 2
    Future = 4
    PastOrPresent = Past Or Present
    PresentOrFuture = Present Or Future
    All = Past Or Present Or Future
End Enum
End Namespace
