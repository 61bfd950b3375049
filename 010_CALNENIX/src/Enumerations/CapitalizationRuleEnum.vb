' Numbers seven capitalization rules 0 to 6; Preserve is first, so it is the default.
Namespace Enumerations
Public Enum CapitalizationRuleEnum
    Preserve
    Lower
    Upper
    Proper
    AlwaysLower
    AlwaysUpper
    AlwaysProper
End Enum
End Namespace
