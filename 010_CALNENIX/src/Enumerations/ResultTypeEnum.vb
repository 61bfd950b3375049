' Numbers six result kinds 0 to 5, with All as 0, the default.
Namespace Enumerations
Public Enum ResultTypeEnum
    All
    KeysOnly
    RowCount
    SchemaOnly
    LimitedSearch
    LimitedQuery
End Enum
End Namespace
