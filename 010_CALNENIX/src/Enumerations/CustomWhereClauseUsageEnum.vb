' Gives AppendCustomWhereClause the value 0, which is the default, and UseOnlyCustomWhereClause
' the value 1.
Namespace Enumerations
Public Enum CustomWhereClauseUsageEnum
    AppendCustomWhereClause
    UseOnlyCustomWhereClause
End Enum
End Namespace
