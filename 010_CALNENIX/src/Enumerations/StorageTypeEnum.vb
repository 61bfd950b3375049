' Numbers seven storage kinds 0 to 6; the brackets escape the VB type keywords.
Namespace Enumerations
Public Enum StorageTypeEnum
    [String]
    [Integer]
    [Long]
    [Decimal]
    [Boolean]
    [Date]
    [Object]
End Enum
End Namespace
