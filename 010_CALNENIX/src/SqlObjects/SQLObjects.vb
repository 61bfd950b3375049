' Enumerations for the SQL object model: join kinds, sort order, conjunctions, column roles, batch
' execution choices and Boolean-to-SQL conversion styles, plus bit-flag sets for column, index,
' constraint and function options.
Imports System

Namespace SqlObjects

#Region "Enums Begin"

    Public Enum ConjunctionType
        [And] = 0
        [Or] = 1
    End Enum

    ''' <summary>
    ''' Values are powers of two so they combine with Or; there is no zero member, so a value of 0
    ''' matches none of the names.
    ''' </summary>
    <FlagsAttribute>
    Public Enum ColumnAttributes
        NULL = 1
        NOT_NULL = 2
        IDENTITY = 4
        ROWGUIDCOL = 8
    End Enum

    Public Enum ColumnSortOrder
        ASC = 0
        [DESC] = 1
    End Enum

    ''' <summary>
    ''' NONE is 0, and combinations add up: UNIQUE Or CLUSTERED Or PAD_INDEX = 11.
    ''' </summary>
    <Serializable(), FlagsAttribute()>
    Public Enum IndexAttributes
        NONE = 0
        UNIQUE = 1
        CLUSTERED = 2
        NONCLUSTERED = 4
        PAD_INDEX = 8
        IGNORE_DUP_KEY = 16
        DROP_EXISTING = 32
        STATISTICS_NORECOMPUTE = 64
        SORT_IN_TEMPDB = 128
    End Enum

    <FlagsAttribute>
    Public Enum ConstraintAttributes
        PRIMARY_KEY = 1
        UNIQUE = 2
        CLUSTERED = 4
        NONCLUSTERED = 8
        FOREIGN_KEY = 16
        [CHECK] = 32
        NOCHECK = 64
        DEFAULT_VALUE = 128
    End Enum

    Public Enum ColumnType
        ResultColumn = 0
        QueryColumn = 1
        OrderByColumn = 2
        GroupByColumn = 3
    End Enum

    Public Enum QueryBatchExecutionTransactionMode
        SingleTransaction = 0
        SeparateTransactions = 1
    End Enum

    Public Enum QueryBatchExecutionFailureReaction
        IgnoreFailures = 0
        StopAfterFirstFailure = 1
    End Enum

    Public Enum JoinType
        Normal = 0
        InnerJoin = 1
        LeftOuterJoin = 2
        RightOuterJoin = 3
        FullOuterJoin = 4
        CrossJoin = 5
    End Enum

    Public Enum ColumnUseType
        Undefined = 0
        Input = 1
        Output = 2
        Both = 3
    End Enum

    ''' <summary>
    ''' Stored as Short rather than Integer.
    ''' </summary>
    Public Enum BooleanToSQLConversionTypes As Short
        Bit = 0
        YesNoString = 1
        TrueFalseString = 2
    End Enum

    <Serializable(), FlagsAttribute()>
    Public Enum FunctionAttributes
        NONE = 0
        ENCRYPTION = 1
        SCHEMABINDING = 2
    End Enum

#End Region

End Namespace
