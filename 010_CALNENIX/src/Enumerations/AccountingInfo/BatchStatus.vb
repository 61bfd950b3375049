' Numbers six batch states from AVAILABLE as 0 to POSTED as 5; reordering them would renumber
' them.
Namespace Enumerations.AccountingInfo
Public Enum BatchStatus
    AVAILABLE
    CLOSED
    EDITING
    LOCKBOXED
    MARKED_FOR_POSTING
    POSTED
End Enum
End Namespace
