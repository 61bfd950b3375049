' Numbers six object kinds 0 to 5; Unknown is 0, so it is the default.
Namespace Enumerations
Public Enum ObjectTypeEnum
    Unknown
    Table
    Relationship
    [Dataset]
    DatabaseInfo
    QueryLimits
End Enum
End Namespace
