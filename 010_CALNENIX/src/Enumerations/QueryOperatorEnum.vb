' Numbers fourteen operators 0 to 13, Between first; Equal is an alias for Equals, so both are 2.
Namespace Enumerations
Public Enum QueryOperatorEnum
    Between
    EndsWith
    Equals
    GreaterThan
    GreaterThanOrEqual
    Contains
    IsIn
    LessThan
    LessThanOrEqual
    NotIn
    NotEqualTo
    NotNull
    IsNull
    StartsWith
    Equal = Equals
End Enum
End Namespace
