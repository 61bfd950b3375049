' Sets Table 0, SQL 1, Procedure 2 and DataObject 3 explicitly.
Namespace Enumerations
Public Enum QueryTypeEnum
    Table = 0
    SQL = 1
    Procedure = 2
    DataObject = 3
End Enum
End Namespace
