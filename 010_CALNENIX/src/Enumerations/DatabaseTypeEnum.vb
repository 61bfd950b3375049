' Holds one member, SQL, with the value 0, so any default value is SQL.
Namespace Enumerations
Public Enum DatabaseTypeEnum
    SQL
End Enum
End Namespace
