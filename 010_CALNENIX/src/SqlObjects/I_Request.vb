' Defines contracts for an object model of SQL statements: select, update, union and
' stored-procedure requests, plus definition requests for tables, views, indexes, functions, types
' and procedures. These requests are built from tables, columns, joins, parameters and expression
' trees. Each request inherits naming from IBaseSQLObject and, through IBaseRequest, a parameter
' list, a row limit, an isolation level and read-only SQL text. A caller therefore fills a
' request's collections and properties and then reads its SQL. Expressions nest because operand
' properties are IUnaryExpression or derive from it. IQueryRequest wraps a request for execution,
' and IQueryResult carries back the data set, row count and messages.
Option Explicit On
Option Strict On

Imports System
Imports System.Collections
Imports System.Data
Imports System.Collections.Generic

Namespace SqlObjects

#Region "Interfaces Begin"

    ''' <summary>
    ''' Table list addressed by name, by name plus alias, or by ITable; Overloads places these typed
    ''' members beside any same-named IBaseCollection members instead of hiding them.
    ''' </summary>
    Public Interface ITables
        Inherits IBaseCollection

        Overloads Function Add(Name As String) As Integer
        Overloads Function Add(Name As String, [Alias] As String) As Integer
        Overloads Function Add(Item As ITable) As Integer
        Overloads Sub Remove(Name As String)
        Overloads Sub Remove(Name As String, [Alias] As String)
        Overloads Sub Remove(Item As ITable)
    End Interface

    ''' <summary>
    ''' Unlike ITables, this list has two default indexers, so tables(0) reads by position and
    ''' tables("Orders") reads by table name; the argument's type selects the overload.
    ''' </summary>
    Public Interface ISelectTables
        Inherits IBaseCollection

        Overloads Function Add(Name As String) As Integer
        Overloads Function Add(Name As String, [Alias] As String) As Integer
        Overloads Function Add(Item As ISelectTable) As Integer
        Overloads Sub Remove(Name As String)
        Overloads Sub Remove(Name As String, [Alias] As String)
        Overloads Sub Remove(Item As ISelectTable)
        Default Overloads ReadOnly Property Item(Index As Integer) As ISelectTable
        Default Overloads ReadOnly Property Item(TableName As String) As ISelectTable
    End Interface

    ''' <summary>
    ''' Joins are identified by JoinName. The three- and five-argument Add overloads take that name
    ''' plus each side's table name, and the five-argument form also takes each side's alias.
    ''' Inheriting ICollection from System.Collections supplies Count and enumeration.
    ''' </summary>
    Public Interface ITableJoins
        Inherits ICollection

        Overloads Function Add(Item As ITableJoin) As Integer
        Overloads Function Add(JoinName As String, Table1TableName As String, Table2TableName As String) As Integer
        Overloads Function Add(JoinName As String, Table1TableName As String, Table1TableAlias As String, Table2TableName As String, Table2TableAlias As String) As Integer
        Overloads Sub Remove(Item As ITableJoin)
        Overloads Sub Remove(JoinName As String)
        Default ReadOnly Property Item(Index As Integer) As ITableJoin
    End Interface

    ''' <summary>
    ''' Column pairs linking the two tables of a join; each Remove overload takes the same arguments
    ''' as one Add overload. Two strings give plain column names, for example Add("CustomerId",
    ''' "Id"), while four strings interleave each column with its alias.
    ''' </summary>
    Public Interface IColumnJoins
        Inherits ICollection

        Overloads Function Add(Item As IColumnJoin) As Integer
        Overloads Function Add(Table1ColumnName As String, Table2ColumnName As String) As Integer
        Overloads Function Add(Table1ColumnName As String, Table2ColumnName As String, QueryOperator As QueryOperatorType) As Integer
        Overloads Function Add(Table1ColumnName As String, Table1ColumnAlias As String, Table2ColumnName As String, Table2ColumnAlias As String) As Integer
        Overloads Function Add(Table1ColumnName As String, Table1ColumnAlias As String, Table2ColumnName As String, Table2ColumnAlias As String, QueryOperator As QueryOperatorType) As Integer
        Overloads Sub Remove(Item As IColumnJoin)
        Overloads Sub Remove(Table1ColumnName As String, Table2ColumnName As String)
        Overloads Sub Remove(Table1ColumnName As String, Table2ColumnName As String, QueryOperator As QueryOperatorType)
        Overloads Sub Remove(Table1ColumnName As String, Table1ColumnAlias As String, Table2ColumnName As String, Table2ColumnAlias As String)
        Overloads Sub Remove(Table1ColumnName As String, Table1ColumnAlias As String, Table2ColumnName As String, Table2ColumnAlias As String, QueryOperator As QueryOperatorType)
        Default ReadOnly Property Item(Index As Integer) As IColumnJoin
    End Interface

    Public Interface IColumns
        Inherits IBaseCollection

        Overloads Function Add(Name As String) As Integer
        Overloads Function Add(Name As String, [Alias] As String) As Integer
        Overloads Function Add(Item As IColumn) As Integer
        Overloads Sub Remove(Name As String)
        Overloads Sub Remove(Name As String, [Alias] As String)
        Overloads Sub Remove(Item As IColumn)
    End Interface

    ''' <summary>
    ''' Output columns of one select table. The table name and alias apply to the whole list, and
    ''' their qualified forms are read-only. OutputOrder is a Short, so the ordering overloads
    ''' accept -32768 to 32767. SelectAllColumns is a switch separate from the listed columns.
    ''' </summary>
    Public Interface IResultColumns
        Inherits IBaseCollection

        Property TableName As String
        Property TableAlias As String
        ReadOnly Property QualifiedTableName As String
        ReadOnly Property QualifiedAliasName As String
        Property SelectAllColumns As Boolean
        Overloads Function Add(ColumnName As String) As Integer
        Overloads Function Add(ColumnName As String, OutputOrder As Short) As Integer
        Overloads Function Add(ColumnName As String, ColumnAlias As String) As Integer
        Overloads Function Add(ColumnName As String, ColumnAlias As String, OutputOrder As Short) As Integer
        Overloads Function Add(Item As IColumn) As Integer
        Overloads Function Add(Item As IResultColumn) As Integer
        Overloads Sub Remove(ColumnName As String)
        Overloads Sub Remove(ColumnName As String, ColumnAlias As String)
        Overloads Sub Remove(Item As IColumn)
        Overloads Sub Remove(Item As IResultColumn)
    End Interface

    Public Interface IGroupByColumns
        Inherits IBaseCollection

        Overloads Function Add(Table As ITable, ColumnAlias As String) As Integer
        Overloads Function Add(TableName As String, TableAlias As String, ColumnAlias As String) As Integer
        Overloads Function Add(Item As IColumn) As Integer
        Overloads Function Add(Item As IGroupByColumn) As Integer
        Overloads Sub Remove(Table As ITable, ColumnAlias As String)
        Overloads Sub Remove(TableName As String, TableAlias As String, ColumnAlias As String)
        Overloads Sub Remove(Item As IColumn)
        Overloads Sub Remove(Item As IGroupByColumn)
    End Interface

    ''' <summary>
    ''' Sort columns addressed by table alias or ITable, column alias and direction; Remove takes
    ''' the same three values as Add, direction included.
    ''' </summary>
    Public Interface IOrderByColumns
        Inherits IBaseCollection

        Overloads Function Add(TableAlias As String, ColumnAlias As String, SortAscending As Boolean) As Integer
        Overloads Function Add(Table As ITable, ColumnAlias As String, SortAscending As Boolean) As Integer
        Overloads Function Add(Item As IColumn) As Integer
        Overloads Function Add(Item As IOrderByColumn) As Integer
        Overloads Sub Remove(TableAlias As String, ColumnAlias As String, SortAscending As Boolean)
        Overloads Sub Remove(Table As ITable, ColumnAlias As String, SortAscending As Boolean)
        Overloads Sub Remove(Item As IColumn)
        Overloads Sub Remove(Item As IOrderByColumn)
    End Interface

    ''' <summary>
    ''' Item is not Default here, so callers must write aggregates.Item(0) rather than
    ''' aggregates(0).
    ''' </summary>
    Public Interface IAggregrateExpressions
        Inherits ICollection

        Overloads Function Add(Item As IAggregrateExpression) As Integer
        Overloads Sub Remove(Item As IAggregrateExpression)
        ReadOnly Property Item(Index As Integer) As IAggregrateExpression
    End Interface

    ''' <summary>
    ''' The procedure name is settable but its owner is read-only, and InvocationParameters is a
    ''' list separate from the inherited Parameters.
    ''' </summary>
    Public Interface IStoredProcedureRequest
        Inherits IBaseRequest

        Property StoredProcedureName As String
        ReadOnly Property StoredProcedureOwner As String
        Property InvocationParameters As IStoredProcedureParameterItems
    End Interface

    ''' <summary>
    ''' Index creation combines IndexAttributes flags with a fill factor, for example UNIQUE Or
    ''' NONCLUSTERED = 5. Its read-only column list holds entries that each carry their own sort
    ''' order.
    ''' </summary>
    Public Interface ICreateIndexRequest
        Inherits IBaseRequest

        Property Index As IIndex
        Property IndexAttributes As IndexAttributes
        Property FillFactor As Integer
        ReadOnly Property Columns As IExistingColumns
    End Interface

    ''' <summary>
    ''' Scalar function definition: a return data type plus the body as raw text; name, attributes
    ''' and parameter definitions come from IFunctionDDLRequest.
    ''' </summary>
    Public Interface ICreateScalarFunctionRequest
        Inherits IFunctionDDLRequest

        Property ReturnType As IDataType
        Property Body As String
    End Interface

    ''' <summary>
    ''' Multistatement function definition whose returned table shape is given by a whole
    ''' create-table request, with a variable name and a raw text body.
    ''' </summary>
    Public Interface ICreateMultistatementFunctionRequest
        Inherits IFunctionDDLRequest

        Property TableDefinition As ICreateTableRequest
        Property Body As String
        Property VariableName As String
    End Interface

    ''' <summary>
    ''' Registers a user-defined type over a physical type definition that carries precision, scale,
    ''' size and SQL data type, plus a nullability switch.
    ''' </summary>
    Public Interface IAddUserDefinedTypeRequest
        Inherits IBaseRequest

        Property UserDefinedType As IUserDefinedType
        Property PhysicalType As IDataTypeDefinition
        Property CanBeNull As Boolean
    End Interface

    Public Interface IDropIndexRequest
        Inherits IBaseRequest

        Property Index As IIndex
    End Interface

    Public Interface IDropFunctionRequest
        Inherits IBaseRequest

        Property [Function] As IFunction
    End Interface

    Public Interface IDropStoredProcedureRequest
        Inherits IBaseRequest

        Property StoredProcedure As IStoredProcedure
    End Interface

    Public Interface IDropViewRequest
        Inherits IBaseRequest

        Property View As IView
    End Interface

    Public Interface IDropUserDefinedTypeRequest
        Inherits IBaseRequest

        Property UserDefinedType As IUserDefinedType
    End Interface

    ''' <summary>
    ''' Outcome of running a request. Everything except ResultSet is read-only. ValidationMessages
    ''' is a NameValueCollection, so one key can hold several messages.
    ''' </summary>
    Public Interface IQueryResult
        ReadOnly Property Success As Boolean

        ReadOnly Property DataSet As DataSet

        Property ResultSet As CALNENIX.Interfaces.IResultSet

        ReadOnly Property UserFriendErrorMessage As String

        ReadOnly Property ValidationMessages As Collections.Specialized.NameValueCollection

        ReadOnly Property RowsAffected As Integer
    End Interface

    ''' <summary>
    ''' Every member is read-only, so the wrapped request, its metadata handling and its named
    ''' parameters cannot be replaced through this interface.
    ''' </summary>
    Public Interface IQueryRequest
        ReadOnly Property Request As IBaseRequest
        ReadOnly Property MetadataTableName As String
        ReadOnly Property DiscardMetadata As Boolean
        ReadOnly Property Parameters As IRequestParameters
    End Interface

    ''' <summary>
    ''' Typed list of query requests with Add, Contains, IndexOf, Insert and Remove but no indexer
    ''' or RemoveAt; Count and enumeration come from ICollection.
    ''' </summary>
    Public Interface IQueryRequestCollection
        Inherits ICollection

        Function Add(value As IQueryRequest) As Integer
        Function Contains(value As IQueryRequest) As Boolean
        Function IndexOf(value As IQueryRequest) As Integer
        Sub Insert(index As Integer, value As IQueryRequest)
        Sub Remove(value As IQueryRequest)
    End Interface

    ''' <summary>
    ''' Naming base for most SQL objects here: callers set Name and Alias, while the qualified forms
    ''' are read-only and computed by each implementation.
    ''' </summary>
    Public Interface IBaseSQLObject
        Property Name As String
        Property [Alias] As String
        ReadOnly Property QualifiedName As String
        ReadOnly Property QualifiedAlias As String
    End Interface

    ''' <summary>
    ''' Base of the request interfaces. The parameter list cannot be replaced, but its contents can
    ''' change through its Add and Remove. MaxRows is a Long, SQL and DebugSQL are read-only text,
    ''' and RequiredIsolationLevel uses System.Data.IsolationLevel.
    ''' </summary>
    Public Interface IBaseRequest
        Inherits IBaseSQLObject

        ReadOnly Property Parameters As IParameterItems
        Property MaxRows As Long
        ReadOnly Property SQL As String
        ReadOnly Property DebugSQL As String
        Property RequiredIsolationLevel As IsolationLevel
    End Interface

    ''' <summary>
    ''' Select requests can be removed by instance or by a RequestName string; both union forms
    ''' below hold their members in this list.
    ''' </summary>
    Public Interface ISelectRequests
        Inherits ICollection

        Overloads Function Add(Item As ISelectRequest) As Integer
        Overloads Sub Remove(Item As ISelectRequest)
        Overloads Sub Remove(RequestName As String)
    End Interface

    ''' <summary>
    ''' Same members as IUnionSelectRequest, but as an IUnaryExpression a union can sit inside
    ''' another expression; All chooses UNION ALL over plain UNION.
    ''' </summary>
    Public Interface IUnionSelectExpression
        Inherits IUnaryExpression

        ReadOnly Property SelectRequests As ISelectRequests
        Property All As Boolean
    End Interface

    ''' <summary>
    ''' Models a quantified comparison. CheckedValue is compared by ComparisonOperator against the
    ''' rows of SubSelect, and OperationType picks SOME, ANY or ALL, as in Price &gt; ALL
    ''' (subquery).
    ''' </summary>
    Public Interface ISomeAnyAllExpression
        Inherits ILogicalExpression

        Property OperationType As SqlSomeAnyAllOperationTypes
        Property ComparisonOperator As SqlBinaryLogicalOperators
        Property SubSelect As ISubSelectExpression
        Property CheckedValue As IUnaryExpression
    End Interface

    ''' <summary>
    ''' A function call as an expression whose Items collection is read-only, so expressions are
    ''' added to the existing collection; ISelectTable.TableValuedFunction uses this type.
    ''' </summary>
    Public Interface IInvokeFunctionExpression
        Inherits IUnaryExpression

        ReadOnly Property Items As IUnaryExpressions
    End Interface

    ''' <summary>
    ''' Wraps a whole ISelectRequest as an operand, which lets selects nest inside expressions to
    ''' any depth.
    ''' </summary>
    Public Interface ISubSelectExpression
        Inherits IUnaryExpression

        Property SubSelectRequest As ISelectRequest
    End Interface

    ''' <summary>
    ''' Three-operand range test; SQL BETWEEN includes both bounds, so x BETWEEN 1 AND 5 is true for
    ''' x = 1 and x = 5.
    ''' </summary>
    Public Interface IBetweenExpression
        Inherits ILogicalExpression

        Property CheckedValue As IUnaryExpression
        Property LowerBound As IUnaryExpression
        Property UpperBound As IUnaryExpression
    End Interface

    ''' <summary>
    ''' Membership test of CheckedValue against a read-only list of expressions, as in Status IN
    ''' ('A', 'B').
    ''' </summary>
    Public Interface IIsInExpression
        Inherits ILogicalExpression

        Property CheckedValue As IUnaryExpression
        ReadOnly Property Items As IUnaryExpressions
    End Interface

    ''' <summary>
    ''' Logical operators are split by arity. The unary form holds one operand, while the binary
    ''' form keeps its operands in a collection rather than a left/right pair, so the type itself
    ''' does not fix their count.
    ''' </summary>
    Public Interface ISqlUnaryLogicalExpression
        Inherits ILogicalExpression

        Property [Operator] As SqlUnaryLogicalOperators
        Property Expression As IUnaryExpression
    End Interface

    Public Interface ISqlBinaryLogicalExpression
        Inherits ILogicalExpression

        Property [Operator] As SqlBinaryLogicalOperators
        ReadOnly Property Items As IUnaryExpressions
    End Interface

    ''' <summary>
    ''' Arithmetic node that is itself a unary expression, so trees nest: (a + b) * c is a multiply
    ''' node whose Items hold an add node for a and b, followed by c.
    ''' </summary>
    Public Interface ISqlBinaryExpression
        Inherits IUnaryExpression

        Property [Operator] As SqlBinaryMathOperators
        ReadOnly Property Items As IUnaryExpressions
    End Interface

    ''' <summary>
    ''' A value as an expression: the value is an untyped Object, its SQL type is an IDataType, and
    ''' its direction is a System.Data.ParameterDirection.
    ''' </summary>
    Public Interface IConstantParameterItem
        Inherits IUnaryExpression

        Property Value As Object
        Property ParameterDataType As IDataType
        Property ParameterDirection As ParameterDirection
    End Interface

    Public Interface IRequestParameter
        Inherits IBaseSQLObject

        Property ParameterName As String
        Property ParameterValue As Object
    End Interface

    Public Interface IRequestParameters
        Inherits ICollection

        Overloads Function Add(Item As IRequestParameter) As Integer
        Overloads Function Add(ParameterName As String, Value As Object) As Integer
        Overloads Sub Remove(Item As IRequestParameter)
        Overloads Sub Remove(ParameterName As String)
        Default ReadOnly Property Item(ParameterName As String) As IRequestParameter
    End Interface

    ''' <summary>
    ''' Every clause collection is read-only, so callers add tables, joins, grouping, sorting,
    ''' selected expressions and WHERE conditions to the existing collections instead of assigning
    ''' new ones; Distinct is the only plain switch among its own members.
    ''' </summary>
    Public Interface ISelectRequest
        Inherits IBaseRequest

        Property Distinct As Boolean
        ReadOnly Property Tables As ISelectTables
        ReadOnly Property TableJoins As ITableJoins
        ReadOnly Property GroupByColumns As IGroupByColumns
        ReadOnly Property OrderByColumns As IOrderByColumns
        ReadOnly Property SelectExpressions As IUnaryExpressions
        ReadOnly Property WhereExpressions As ILogicalExpressions
    End Interface

    ''' <summary>
    ''' Inherits the whole select shape, including tables, joins and WHERE conditions, and adds an
    ''' UpdateParameters list beside the inherited Parameters.
    ''' </summary>
    Public Interface IUpdateRequest
        Inherits ISelectRequest

        ReadOnly Property UpdateParameters As IParameterItems
    End Interface

    Public Interface IUnionSelectRequest
        Inherits IBaseRequest

        ReadOnly Property SelectRequests As ISelectRequests
        Property All As Boolean
    End Interface

    ''' <summary>
    ''' A view definition is a select request plus the view object, its attributes and a declared
    ''' column list.
    ''' </summary>
    Public Interface IViewDDLRequest
        Inherits ISelectRequest

        Property View As IView
        Property ViewAttributes As ViewAttributes
        ReadOnly Property DeclaredColumns As IColumns
    End Interface

    Public Interface ITableDDLRequest
        Inherits IBaseRequest

        Property Table As ITable
    End Interface

    Public Interface ICreateTableRequest
        Inherits ITableDDLRequest

        ReadOnly Property AddedColumns As IColumnDefinitions
        ReadOnly Property AddedConstraints As IConstraintDefinitions
    End Interface

    ''' <summary>
    ''' Dropped columns need only names, so they use IColumns, while added and altered columns carry
    ''' full IColumnDefinitions. Constraints and triggers that are switched on or off use
    ''' IAlteredObject with its IsEnabled flag.
    ''' </summary>
    Public Interface IAlterTableRequest
        Inherits ITableDDLRequest

        ReadOnly Property AddedConstraints As IConstraintDefinitions
        ReadOnly Property DroppedConstraints As IConstraintDefinitions
        ReadOnly Property AddedColumns As IColumnDefinitions
        ReadOnly Property AlteredColumns As IColumnDefinitions
        ReadOnly Property DroppedColumns As IColumns
        ReadOnly Property AlteredConstraints As IAlteredObjects
        ReadOnly Property AlteredTriggers As IAlteredObjects
    End Interface

    Public Interface IAlteredObject
        Inherits IBaseSQLObject

        Property IsEnabled As Boolean
    End Interface

    Public Interface IAlteredObjects
        Inherits IBaseCollection

        Function Add(alteredObject As IAlteredObject) As Integer
        Overloads Sub Remove(alteredObject As IAlteredObject)
        Overloads Sub Remove(Name As String)
        Overloads Sub RemoveAt(Index As Integer)
    End Interface

    ''' <summary>
    ''' A table in a select carries its own result columns, aggregates, sorting and grouping, so
    ''' these can be set per table as well as on ISelectRequest; TableValuedFunction holds a
    ''' function invocation for the table.
    ''' </summary>
    Public Interface ISelectTable
        Inherits ITable

        ReadOnly Property ResultColumns As IResultColumns
        ReadOnly Property AggregateExpressions As IAggregrateExpressions
        ReadOnly Property OrderByColumns As IOrderByColumns
        ReadOnly Property GroupByColumns As IGroupByColumns
        Property TableValuedFunction As IInvokeFunctionExpression
    End Interface

    Public Interface IUpdateTable
        Inherits ITable

        ReadOnly Property UpdateColumns As IUpdateColumns
    End Interface

    Public Interface IInsertTable
        Inherits ITable

        ReadOnly Property InsertColumns As IInsertColumns
    End Interface

    ''' <summary>
    ''' Insert and update tables hold their column values as IParameterItem entries. Shadows on Add
    ''' and Remove hides any same-named IBaseCollection members, so only the parameter-item versions
    ''' are visible through this interface and IUpdateColumns.
    ''' </summary>
    Public Interface IInsertColumns
        Inherits IBaseCollection

        Property TableName As String
        Property TableAlias As String
        ReadOnly Property QualifiedTableName As String
        ReadOnly Property QualifiedAliasName As String
        Shadows Function Add(Item As IParameterItem) As Integer
        Shadows Sub Remove(Item As IParameterItem)
    End Interface

    Public Interface IUpdateColumns
        Inherits IBaseCollection

        Property TableName As String
        Property TableAlias As String
        ReadOnly Property QualifiedTableName As String
        ReadOnly Property QualifiedAliasName As String
        Shadows Function Add(Item As IParameterItem) As Integer
        Shadows Sub Remove(Item As IParameterItem)
    End Interface

    ''' <summary>
    ''' Through this interface only the IUnaryExpression forms of Add, Remove and RemoveAt are
    ''' reachable, because Shadows hides base members by name; a cast to IBaseCollection reaches the
    ''' base ones.
    ''' </summary>
    Public Interface IUnaryExpressions
        Inherits IBaseCollection

        Shadows Function Add(UnaryExpression As IUnaryExpression) As Integer
        Shadows Sub Remove(UnaryExpression As IUnaryExpression)
        Shadows Sub RemoveAt(Index As Integer)
    End Interface

    ''' <summary>
    ''' Describes a referenced table and its columns, plus reference attributes; it does not inherit
    ''' IBaseSQLObject, so it has no name of its own.
    ''' </summary>
    Public Interface IReferenceDefinition
        Property ReferenceAttributes As ReferenceAttributes
        Property Table As ITable
        Property Columns As IColumns
    End Interface

    Public Interface IDefaultDefinition
        Inherits IBaseSQLObject

        Property DefaultValue As String
        Property ColumnName As String
    End Interface

    ''' <summary>
    ''' The check condition is raw SQL text in a String, not an ILogicalExpression tree, and
    ''' ICheckDefinitions.Add accepts such text directly.
    ''' </summary>
    Public Interface ICheckDefinition
        Inherits IBaseSQLObject

        Property LogicalExpression As String
    End Interface

    Public Interface ICheckDefinitions
        Inherits IBaseCollection

        Overloads Function Add(CheckDefinition As ICheckDefinition) As Integer
        Overloads Function Add(logicalExpression As String) As Integer
        Overloads Sub Remove(checkDefinition As ICheckDefinition)
        Overloads Sub Remove(Name As String)
        Overloads Sub RemoveAt(Index As Integer)
    End Interface

    Public Interface IConstraintDefinitions
        Inherits IBaseCollection

        Overloads Function Add(ConstraintDefinition As IConstraintDefinition) As Integer
        Overloads Sub RemoveAt(Index As Integer)
        Overloads Sub Remove(ConstraintDefinition As IConstraintDefinition)
        Overloads Sub Remove(Name As String)
    End Interface

    ''' <summary>
    ''' Columns can be defined by table name or by ITable, and the third argument's type picks the
    ''' overload. A String there is a computed-column expression. An IDataType there means a typed
    ''' column whose attributes default to NULL (1) when omitted.
    ''' </summary>
    Public Interface IColumnDefinitions
        Inherits IBaseCollection

        Overloads Function Add(ColumnDefinition As IColumnDefinition) As Integer
        Overloads Function Add(TableName As String, Name As String) As Integer
        Overloads Function Add(TableName As String, Name As String, ComputedColumnExpression As String) As Integer
        Overloads Function Add(TableName As String, Name As String, DataType As IDataType, Optional ColumnAttributes As ColumnAttributes = ColumnAttributes.NULL) As Integer
        Overloads Function Add(Table As ITable, Name As String) As Integer
        Overloads Function Add(Table As ITable, Name As String, ComputedColumnExpression As String) As Integer
        Overloads Function Add(Table As ITable, Name As String, DataType As IDataType, Optional ColumnAttributes As ColumnAttributes = ColumnAttributes.NULL) As Integer
        Overloads Sub Remove(columnDefinition As IColumnDefinition)
        Overloads Sub Remove(TableName As String, ColumnName As String)
        Overloads Sub RemoveAt(Index As Integer)
    End Interface

    ''' <summary>
    ''' Column references used by index creation and constraints, each with a sort order that
    ''' defaults to ASC. Add("Orders", "Id") adds Id ascending, while three strings select the alias
    ''' overload instead.
    ''' </summary>
    Public Interface IExistingColumns
        Inherits IBaseCollection

        Overloads Function Add(existingColumn As IExistingColumn) As Integer
        Overloads Function Add(TableName As String, Name As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer
        Overloads Function Add(TableName As String, Name As String, [Alias] As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer
        Overloads Function Add(TableName As String, TableAlias As String, Name As String, [Alias] As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer
        Overloads Function Add(Table As ITable, Name As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer
        Overloads Function Add(Table As ITable, Name As String, [Alias] As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer
        Overloads Sub Remove(existingColumn As IExistingColumn)
        Overloads Sub Remove(TableName As String, ColumnName As String)
        Overloads Sub RemoveAt(Index As Integer)
    End Interface

    ''' <summary>
    ''' Adds the owning table's name and alias; the read-only alias form is named
    ''' QualifiedTableAlias here but QualifiedAliasName on the column collections.
    ''' </summary>
    Public Interface IColumn
        Inherits IBaseSQLObject

        Property TableName As String
        Property TableAlias As String
        ReadOnly Property QualifiedTableName As String
        ReadOnly Property QualifiedTableAlias As String
    End Interface

    ''' <summary>
    ''' A value tied to a table column and a comparison operator. ParameterDataType here is a
    ''' System.Type, unlike the IDataType of the same name on IConstantParameterItem. Precision and
    ''' scale are Bytes (0 to 255), and ConstructParameterExpression returns the item as an
    ''' expression node.
    ''' </summary>
    Public Interface IParameterItem
        Inherits IRequestParameter

        Shadows Property ParameterDirection As ParameterDirection
        Property Table As ITable
        Property Column As IColumn
        Property QueryOperator As QueryOperatorType
        ReadOnly Property ParameterDataType As Type
        ReadOnly Property ParameterLength As Integer
        Property ParameterPrecision As Byte
        Property ParameterScale As Byte
        Function ConstructParameterExpression() As IConstantParameterItem
    End Interface

    ''' <summary>
    ''' Add overloads grow from table, column and parameter name up to value, direction and
    ''' operator, and the default indexer is positional.
    ''' </summary>
    Public Interface IParameterItems
        Inherits ICollection

        Overloads Function Add(Item As IParameterItem) As Integer
        Overloads Function Add(TableName As String, ColumnName As String, ParameterName As String) As Integer
        Overloads Function Add(TableName As String, ColumnName As String, ParameterName As String, Value As Object) As Integer
        Overloads Function Add(TableName As String, ColumnName As String, ParameterName As String, Value As Object, QueryParameterDirection As ParameterDirection) As Integer
        Overloads Function Add(TableName As String, ColumnName As String, ParameterName As String, Value As Object, QueryParameterDirection As ParameterDirection, QueryOperator As QueryOperatorType) As Integer
        Overloads Sub Remove(ParameterName As String)
        Overloads Sub Remove(Item As IParameterItem)
        Default ReadOnly Property Item(Index As Integer) As IParameterItem
    End Interface

    Public Interface IColumnJoin
        Inherits IBaseSQLObject

        Property Table1Column As IColumn
        Property Table2Column As IColumn
        Property QueryOperator As QueryOperatorType
    End Interface

    ''' <summary>
    ''' JoinName is its own property beside the inherited Name; the two tables, the join kind and
    ''' the column pairs together describe one join.
    ''' </summary>
    Public Interface ITableJoin
        Inherits IBaseSQLObject

        Property JoinName As String
        Property Table1 As ITable
        Property Table2 As ITable
        Property TableJoinType As JoinType
        Property ColumnJoins As IColumnJoins
    End Interface

    Public Interface IResultColumn
        Inherits IColumn

        Property OutputOrder As Short
    End Interface

    Public Interface IExistingColumn
        Inherits IColumn

        Property ColumnSortOrder As ColumnSortOrder
    End Interface

    ''' <summary>
    ''' ColumnAttributes is a flags value, so NOT_NULL Or IDENTITY = 6 marks a non-null identity
    ''' column; Default and Collate are raw SQL text.
    ''' </summary>
    Public Interface IColumnDefinition
        Inherits IColumn

        Property ColumnAttributes As ColumnAttributes
        Property DataType As IDataType
        Property ConstraintDefinition As IConstraintDefinition
        Property ComputedColumnExpression As String
        Property [Default] As String
        Property IdentitySeed As Integer
        Property IdentityIncrement As Integer
        Property Collate As String
    End Interface

    ''' <summary>
    ''' Not an IColumn: it names its table and column itself, and its expression text and function
    ''' argument are read-only.
    ''' </summary>
    Public Interface IAggregrateExpression
        Property TableName As String
        Property ColumnName As String
        ReadOnly Property AggregrateExpression As String
        Property [Alias] As String
        ReadOnly Property FunctionArgument As String
    End Interface

    ''' <summary>
    ''' The HAVING condition hangs off each grouping column as an IHaving whose clause is raw text;
    ''' GroupByStatement is read-only.
    ''' </summary>
    Public Interface IGroupByColumn
        Inherits IColumn

        ReadOnly Property HavingClause As IHaving
        ReadOnly Property GroupByStatement As String
    End Interface

    Public Interface IHaving
        Inherits IBaseSQLObject

        Property HavingClause As String
    End Interface

    Public Interface IOrderByColumn
        Inherits IColumn

        ReadOnly Property OrderByStatement As String
        Property SortAscending As Boolean
    End Interface

    ''' <summary>
    ''' One type covers key, foreign-key, check and default constraints; ConstraintAttributes
    ''' combine as flags, for example PRIMARY_KEY Or CLUSTERED = 5.
    ''' </summary>
    Public Interface IConstraintDefinition
        Inherits IBaseSQLObject

        Property FillFactor As Integer
        Property ConstraintAttributes As ConstraintAttributes
        Property ReferenceDefinition As IReferenceDefinition
        Property [Check] As ICheckDefinition
        ReadOnly Property ExistingColumns As IExistingColumns
        Property WithCheck As Boolean
        Property DefaultValue As IDefaultDefinition
    End Interface

    Public Interface IDataTypeDefinition
        Inherits IDataType

        Property Precision As Integer
        Property Scale As Integer
        Property Size As Integer
        Property SqlDataType As SqlDataTypes
    End Interface

    Public Interface IIndex
        Inherits IBaseSQLObject

        Property Table As ITable
    End Interface

    ''' <summary>
    ''' DefaultValue is raw text and the direction is a System.Data.ParameterDirection; the same
    ''' definition list serves both stored procedures and functions.
    ''' </summary>
    Public Interface IStoredProcedureParameterDefinition
        Inherits IBaseSQLObject

        Property IsVarying As Boolean
        Property DefaultValue As String
        Property ParameterDirection As ParameterDirection
        Property DataType As IDataType
    End Interface

    Public Interface IStoredProcedureParameterDefinitions
        Inherits IBaseCollection

        Overloads Function Add(ParameterName As String, DataType As IDataType, Optional ParameterDirection As ParameterDirection = ParameterDirection.Input) As Integer
        Overloads Function Add(storedProcedureParameterDefinition As IStoredProcedureParameterDefinition) As Integer
        Overloads Sub Remove(storedProcedureParameterDefinition As IStoredProcedureParameterDefinition)
        Overloads Sub Remove(ParameterName As String)
        Overloads Sub RemoveAt(Index As Integer)
    End Interface

    Public Interface IStoredProcedureDDLRequest
        Inherits IBaseRequest

        Property StoredProcedure As IStoredProcedure
        Property StoredProcedureAttributes As StoredProcedureAttributes
        ReadOnly Property ParameterDefinitions As IStoredProcedureParameterDefinitions
        Property Body As String
    End Interface

    Public Interface IFunctionDDLRequest
        Inherits IBaseRequest

        Property [Function] As IFunction
        Property FunctionAttributes As FunctionAttributes
        ReadOnly Property ParameterDefinitions As IStoredProcedureParameterDefinitions
    End Interface

    ''' <summary>
    ''' SetParameterValue overloads are chosen by the argument's static type: 5 binds to Integer, 5L
    ''' to Long, 1.5 to Double and 1.5F to Single. Boolean and DateTime also have overloads that
    ''' take a conversion style or a format provider.
    ''' </summary>
    Public Interface IStoredProcedureParameterItem
        Inherits IRequestParameter

        Shadows Property ParameterDirection As ParameterDirection
        ReadOnly Property SQLParameterName As String

        Shadows Sub SetParameterValue(Value As String)
        Shadows Sub SetParameterValue(Value As Char)
        Shadows Sub SetParameterValue(Value As Integer)
        Shadows Sub SetParameterValue(Value As Short)
        Shadows Sub SetParameterValue(Value As Long)
        Shadows Sub SetParameterValue(Value As Boolean)
        Shadows Sub SetParameterValue(Value As Boolean, ConvertToSQLType As BooleanToSQLConversionTypes)
        Shadows Sub SetParameterValue(Value As DateTime)
        Shadows Sub SetParameterValue(Value As DateTime, Format As IFormatProvider)
        Shadows Sub SetParameterValue(Value As Single)
        Shadows Sub SetParameterValue(Value As Double)
    End Interface

    Public Interface IStoredProcedureParameterItems
        Inherits ICollection

        Overloads Function Add(Item As IStoredProcedureParameterItem) As Integer
        Overloads Sub Remove(Item As IStoredProcedureParameterItem)
        Overloads Sub Remove(ParameterName As String)
        Default ReadOnly Property Item(Index As Integer) As IStoredProcedureParameterItem
    End Interface

#End Region

End Namespace
