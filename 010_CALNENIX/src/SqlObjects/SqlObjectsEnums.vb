' Enumerations of SqlObjects query operators, SQL Server data types, and attribute flags for
' procedures, views and references. The enums without explicit values number their members from 0
' in declaration order. Reordering or inserting a member therefore changes the value of every
' member after it. The three Flags enums use NONE = 0 and powers of two, so their attributes
' combine with Or.
Option Explicit On
Option Strict On

Namespace SqlObjects

    ''' <summary>
    ''' Equals is 0 here and NotNull is 10.
    ''' </summary>
    Public Enum QueryOperatorType
        Equals
        NotEqualTo
        GreaterThan
        GreaterThanorEqual
        LessThan
        LessThanorEqual
        StartsWith
        EndsWith
        Contains
        IsNull
        NotNull
    End Enum

    ''' <summary>
    ''' Equals is 2 here but 0 in QueryOperatorType. The two enums cannot be converted into each
    ''' other by value; they must be matched by name.
    ''' </summary>
    Public Enum SqlBinaryLogicalOperators
        [And]
        [Or]
        Equals
        NotEqualTo
        GreaterThan
        GreaterThanorEqual
        LessThan
        LessThanorEqual
        [Like]
        NotLike
    End Enum

    Public Enum SqlBinaryMathOperators
        Add
        Substract
        Multiply
        Divide
        Modulo
        BitwiseAnd
        BitwiseOr
        BitwiseExclusiveOr
    End Enum

    Public Enum SqlUnaryLogicalOperators
        [Not]
        Exists
        IsNull
        IsNotNull
    End Enum

    ' Member names are written into the SQL as they stand.
    Public Enum SqlSomeAnyAllOperationTypes
        SOME
        ANY
        ALL
    End Enum

    ' Member names are written into the SQL as the type name (DataTypeDefinition.ToString).
    Public Enum SqlDataTypes
        ''' <summary>
        ''' Square brackets only escape VB keywords. ToString returns the bare name, so [decimal]
        ''' gives "decimal", the same as unbracketed int gives "int".
        ''' </summary>
        int
        [bigint]
        [smallint]
        [tinyint]
        [bit]
        [decimal]
        [numeric]
        [money]
        [smallmoney]
        [float]
        [real]
        [datetime]
        [smalldatetime]
        [date]
        [time]
        [datetime2]
        [datetimeoffset]
        [char]
        [varchar]
        [text]
        [nchar]
        [nvarchar]
        [ntext]
        [binary]
        [varbinary]
        [image]
        [uniqueidentifier]
        ''' <summary>
        ''' timestamp (27) and rowversion (28) are separate members, so each is written into the SQL
        ''' under its own name.
        ''' </summary>
        [timestamp]
        [rowversion]
        [sql_variant]
        [xml]
    End Enum

    ''' <summary>
    ''' ENCRYPTION Or RECOMPILE gives 3, and a value of 0 means no attribute.
    ''' </summary>
    <Flags()> _
    Public Enum StoredProcedureAttributes
        NONE = 0
        ENCRYPTION = 1
        RECOMPILE = 2
    End Enum

    ''' <summary>
    ''' All three attributes combined give 7.
    ''' </summary>
    <Flags()> _
    Public Enum ViewAttributes
        NONE = 0
        ENCRYPTION = 1
        SCHEMABINDING = 2
        VIEW_METADATA = 4
    End Enum

    <Flags()> _
    Public Enum ReferenceAttributes
        ''' <summary>
        ''' A reference with both cascades is 3.
        ''' </summary>
        NONE = 0
        ON_DELETE_CASCADE = 1
        ON_UPDATE_CASCADE = 2
    End Enum

End Namespace
