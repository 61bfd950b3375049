' Numbers three operations: Adding is 0, Updating is 1 and Deleting is 2.
Namespace Enumerations.BusinessObjects
Public Enum RehydrationOperationType
    Adding
    Updating
    Deleting
End Enum
End Namespace
