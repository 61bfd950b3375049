' Builds T-SQL SELECT text from object models of tables, joins, columns, filters, grouping and
' ordering, plus three request types built on that. SelectRequest.BuildSQL concatenates the
' select, from, where, group-by and order-by builders in that order, and each builder is
' overridable so a subclass can replace one clause. The order matters because
' BuildCrossJoinClause, reached from BuildFromClause, sets _WhereAdded, which BuildWhereClause
' then reads to continue with And instead of opening a second Where. SelectWindowRequest wraps the
' base SELECT in a cursor script that fetches a window of rows, TableSchemaRequest emits a query
' that returns columns but no rows, and UnionSelectRequest joins the SQL of several select
' requests with UNION.
Imports System.Text
Imports System.Collections
Imports System.Collections.Generic

Namespace SqlObjects
    ''' -----------------------------------------------------------------------------
    ''' <exclude />
    ''' 
    ''' <summary>
    ''' 	Represents a SELECT request against one or more tables.
    ''' </summary>
    <Serializable()>
    Public Class SelectRequest
        Inherits BaseRequest
        Implements ISelectRequest

        ''' <summary>
        ''' Select-list items that belong to no table; BuildSelectClause appends them after every
        ''' table's columns and aggregates, adding AS and the qualified alias only when the alias is
        ''' non-empty.
        ''' </summary>
        Private _val_SelectExpressions As IUnaryExpressions = New UnaryExpressions
        ''' <summary>
        ''' Free-form filter expressions; BuildWhereClause writes each one's ToString after the
        ''' Normal-join conditions, joined by And.
        ''' </summary>
        Private _val_WhereExpressions As ILogicalExpressions = New LogicalExpressions

        Private _Distinct As Boolean
        ''' <summary>
        ''' Tables for the select list and, when there are no table joins, for the FROM list;
        ''' BuildWhereParametersClause also looks up parameter tables here by name to reuse their
        ''' alias.
        ''' </summary>
        Private _Tables As ISelectTables
        ''' <summary>
        ''' Join definitions; any entry switches BuildFromClause from a plain comma list to join
        ''' syntax, and Normal joins also feed their column conditions into the WHERE clause.
        ''' </summary>
        Private _TableJoins As ITableJoins
        Private _GroupByColumns As IGroupByColumns
        Private _OrderByColumns As IOrderByColumns

#Region "Constructors"

        ' This is a protected overridable constructor that is provided for protected derived
        ' overriding the persistence behaviour plugin of the selects object as the default constructor.
        ' - This constructor must be as LIGHT as possible so that it only initialises
        Protected Sub New()
            _Distinct = False   ' Default Value of SQL Distinct Predicate

            _Tables = New SelectTables
            _TableJoins = New TableJoins
            _GroupByColumns = New GroupByColumns
            _OrderByColumns = New OrderByColumns

            ' Starts at indent level 1, the level the clause builders below also reset IndentLevel
            ' to before inserting tabs.
            MyBase.IndentLevel = 1
        End Sub

        ' This is the class OverRideable that other programers should use in derived
        ' classes. If they want their own Selects class that is either LIGHTER OR HEAVIER
        ' and default to your derived class instead of the base class.

        ''' ----------------------------------------------------------------------------
        ''' <exclude />
        ''' 
        ''' <summary>
        ''' 	Creates a SelectRequest with the passed Name.
        ''' </summary>
        Public Sub New(ByVal Name As String)
            ' Chains to the protected constructor first so every collection exists before the name
            ' is set.
            Me.New()
            Me.Name = Name
        End Sub

#End Region

#Region "SelectRequest Public Properties"

        Public Overridable Property Distinct() As Boolean Implements ISelectRequest.Distinct
            Get
                Return _Distinct
            End Get
            Set(ByVal Value As Boolean)
                _Distinct = Value
            End Set
        End Property

        Public Overridable ReadOnly Property Tables() As ISelectTables Implements ISelectRequest.Tables
            Get
                Return _Tables
            End Get
        End Property

        Public Overridable ReadOnly Property TableJoins() As ITableJoins Implements ISelectRequest.TableJoins
            Get
                Return _TableJoins
            End Get
        End Property

        Public Overridable ReadOnly Property GroupByColumns() As IGroupByColumns Implements ISelectRequest.GroupByColumns
            Get
                Return _GroupByColumns
            End Get
        End Property

        Public Overridable ReadOnly Property OrderByColumns() As IOrderByColumns Implements ISelectRequest.OrderByColumns
            Get
                Return _OrderByColumns
            End Get
        End Property

        Public ReadOnly Property SelectExpressions() As IUnaryExpressions Implements ISelectRequest.SelectExpressions
            Get
                Return _val_SelectExpressions
            End Get
        End Property

        Public ReadOnly Property WhereExpressions() As ILogicalExpressions Implements ISelectRequest.WhereExpressions
            Get
                Return _val_WhereExpressions
            End Get
        End Property

#End Region

#Region "SelectsRequest Method Overriding / Shadowing Methods"

        Protected Overrides Function BuildDebugSQL() As String
            ' There is no different difference between DEBUG SQL and Normal SQL for
            ' SELECT STATEMENTS
            Return BuildSQL()
        End Function

        ' This is a generic routine that decides what is the best solution for
        ' making up a build sql syntax for most relational based database engines
        ' if there are database engines that don't comply on their sql syntax
        ' being exactly the same to works for other databases, they will have to 
        ' override this method and provided it own SQL selects syntax that complies
        ' with it's own
        Protected Overrides Function BuildSQL() As String
            Dim selectSQL As New StringBuilder

            ' Each builder returns an empty string for an absent clause, so a request without
            ' grouping or ordering simply ends after the WHERE text.
            With selectSQL
                .Append(BuildSelectClause())
                .Append(BuildFromClause())
                .Append(BuildWhereClause())
                .Append(BuildGroupByClause())
                .Append(BuildOrderByClause())
            End With

            Return selectSQL.ToString
        End Function


        ''' <summary>
        ''' Builds the select list table by table: either alias.* or the chosen result columns, then
        ''' that table's aggregates, then the table-independent SelectExpressions, and finally
        ''' prefixes Select with optional Distinct and Top. A comma separator is written only when
        ''' something already precedes it, so the first item of the whole list never gets a leading
        ''' comma.
        ''' </summary>
        Protected Overridable Function BuildSelectClause() As String
            Dim tableCounter, resultColumnCounter, aggregateCounter As Integer
            Dim aggregateExpression As IAggregrateExpression
            Dim resultColumn As IResultColumn
            Dim sb_Columns As New StringBuilder     ' Columns Without Result Columns Sown
            Dim selectTable As ISelectTable
            Dim baseSQLObject As IBaseSQLObject
            With sb_Columns

                For tableCounter = 0 To (Me.Tables.Count - 1)
                    selectTable = Me.Tables.Item(tableCounter)
                    ' When a table selects all columns its individual ResultColumns are not
                    ' listed; only alias.* is written, though the table's aggregates are still
                    ' added below.
                    If selectTable.ResultColumns.SelectAllColumns Then
                        If (sb_Columns.Length > 0) Then
                            sb_Columns.Append(",")
                            sb_Columns.Append(Environment.NewLine)
                            MyBase.IndentLevel = 1

                            sb_Columns.Append(MyBase.InsertTabs(0))
                        End If
                        ' For example, a table whose QualifiedAlias is o contributes o.* here.
                        sb_Columns.Append(selectTable.QualifiedAlias + ".*")
                    Else
                        ' Iterate through the select tables columns
                        For resultColumnCounter = 0 To (selectTable.ResultColumns.Count - 1)
                            ' Insert the seperator between fields
                            If (resultColumnCounter <= (selectTable.ResultColumns.Count - 1) AndAlso sb_Columns.Length > 0) Then
                                sb_Columns.Append(",")
                                sb_Columns.Append(Environment.NewLine)
                                MyBase.IndentLevel = 1

                                sb_Columns.Append(MyBase.InsertTabs(0))
                            End If

                            resultColumn = selectTable.ResultColumns.Item(resultColumnCounter)

                            sb_Columns.Append(selectTable.QualifiedAlias + ".")

                            ' A column whose name equals its alias is written once; otherwise the
                            ' qualified alias follows after a space with no AS, e.g. name Amount
                            ' and alias Total give the table alias, a dot, Amount, a space and
                            ' Total, each in its qualified form.
                            If resultColumn.Name = resultColumn.Alias Then
                                sb_Columns.Append(resultColumn.QualifiedName)
                            Else
                                sb_Columns.Append(resultColumn.QualifiedName + " " + resultColumn.QualifiedAlias)
                            End If
                        Next
                    End If

                    ' Append Aggregated Columns
                    If (selectTable.AggregateExpressions.Count > 0) Then
                        ' A table's aggregates start on a new indented line, after ', ' if
                        ' anything precedes them; the aggregates themselves are separated by a
                        ' comma and a new line, each written as its expression, a space and its
                        ' alias.
                        If (sb_Columns.Length > 0) Then
                            sb_Columns.Append(", ")
                        End If

                        sb_Columns.Append(Environment.NewLine)
                        sb_Columns.Append(MyBase.InsertTabs(0))

                        For aggregateCounter = 0 To (selectTable.AggregateExpressions.Count - 1)
                            aggregateExpression = selectTable.AggregateExpressions.Item(aggregateCounter)

                            sb_Columns.Append(aggregateExpression.AggregrateExpression + " " + aggregateExpression.Alias)

                            If (aggregateCounter < (selectTable.AggregateExpressions.Count - 1)) Then
                                sb_Columns.Append(",")
                                sb_Columns.Append(Environment.NewLine)
                                MyBase.IndentLevel = 1

                                sb_Columns.Append(MyBase.InsertTabs(0))
                            End If
                        Next
                    End If
                Next

                ' Add in Select Expression that are not table specific
                For Each baseSQLObject In SelectExpressions
                    ' Select expressions are separated by ', ' on the same line rather than by the
                    ' comma and new line used for table columns.
                    If sb_Columns.Length > 0 Then
                        sb_Columns.Append(", ")
                    End If

                    sb_Columns.Append(baseSQLObject.ToString)
                    If Not baseSQLObject.Alias Is Nothing AndAlso baseSQLObject.Alias.Length > 0 Then
                        sb_Columns.Append(" AS ")
                        sb_Columns.Append(baseSQLObject.QualifiedAlias)
                    End If
                Next

                ' The list always ends with a line break so the From text that follows starts on
                ' its own line.
                sb_Columns.Append(Environment.NewLine)
            End With

            MyBase.IndentLevel = 1

            If sb_Columns.Length > 0 Then
                If Me.Distinct Then
                    ' MaxRows above zero adds Top, e.g. MaxRows 25 with Distinct gives Select
                    ' Distinct Top 25, a new line, the indentation and the columns; zero or less
                    ' leaves Top out and the columns follow on the Select line.
                    If (MyBase.MaxRows > 0) Then
                        Return "Select Distinct Top " & MyBase.MaxRows.ToString & Environment.NewLine & MyBase.InsertTabs(0) & sb_Columns.ToString
                    Else
                        Return "Select " & MyBase.InsertTabs(0) & "Distinct " & sb_Columns.ToString
                    End If
                Else
                    If (MyBase.MaxRows > 0) Then
                        Return "Select Top " & MyBase.MaxRows.ToString & Environment.NewLine & MyBase.InsertTabs(0) & sb_Columns.ToString
                    Else
                        Return "Select " & MyBase.InsertTabs(0) & sb_Columns.ToString
                    End If
                End If
            Else
                Return ""
            End If
        End Function

        ''' <summary>
        ''' Builds FROM in one of two shapes: with no table joins, every table in Tables as a
        ''' comma-separated list; with joins, each join's text in order, where a Normal join instead
        ''' lists all tables and ends the loop. A non-empty result is prefixed with From and
        ''' InsertTabs(1); an empty one gives an empty string.
        ''' </summary>
        Protected Overridable Function BuildFromClause() As String
            Dim tableCounter As Integer
            Dim sb_From As New StringBuilder
            Dim table As ITable
            Dim tableJoin As ITableJoin
            Dim selectTable As ISelectTable
            Dim columnCounter As Short

            With sb_From

                ' Build the FROM expression
                If Me.TableJoins.Count = 0 Then
                    For tableCounter = 0 To (Me.Tables.Count - 1)
                        selectTable = Me.Tables.Item(tableCounter)

                        table = selectTable


                        ' A table backed by a table-valued function is written as that function's
                        ' text with no alias added here; other tables are written as qualified
                        ' name, a space and qualified alias.
                        If Not selectTable.TableValuedFunction Is Nothing Then
                            .Append(selectTable.TableValuedFunction.ToString)
                        Else
                            .Append(table.QualifiedName + " " + table.QualifiedAlias)
                        End If


                        ' Tables after the first go on new indented lines after a comma; the last
                        ' one is followed by a line break only.
                        If tableCounter < Me.Tables.Count - 1 Then
                            .Append(",")
                            .Append(Environment.NewLine)
                            MyBase.IndentLevel = 1

                            .Append(MyBase.InsertTabs(0))
                        Else
                            .Append(Environment.NewLine)
                        End If
                    Next
                Else
                    ' Must have at least one jioin...
                    Dim jointype As JoinType
                    For tableCounter = 0 To (Me.TableJoins.Count - 1)
                        tableJoin = Me.TableJoins.Item(tableCounter)

                        ' Lets do some pre processing on the table joins to see if
                        ' we are only dealing with normal table joins (a.k.a where clauses)
                        jointype = tableJoin.TableJoinType

                        ' The join type is compared as integers; a value matching none of the
                        ' cases appends nothing, but the line-break step below still runs for it.
                        Select Case (CType(jointype, Integer))
                            Case (CInt(JoinType.Normal))
                                ' A Normal join ignores its own two tables and lists every table
                                ' in Tables as a comma list, because its column conditions are
                                ' written by BuildWhereClause rather than in an On clause.
                                For columnCounter = 0 To (Me.Tables.Count - 1)
                                    table = Me.Tables.Item(columnCounter)
                                    .Append(Me.BuildNormalTableJoinClause(table))
                                    If columnCounter < Me.Tables.Count - 1 Then
                                        .Append(",")
                                        .Append(Environment.NewLine)
                                        MyBase.IndentLevel = 1
                                        .Append(MyBase.InsertTabs(0))
                                    Else
                                        .Append(Environment.NewLine)
                                    End If
                                Next

                                ' Exit For leaves the whole join loop, not just the Select, so
                                ' joins after the first Normal one add nothing to FROM and the
                                ' line-break step below is skipped; the table list already ended
                                ' with a line break.
                                Exit For
                            Case (CInt(JoinType.CrossJoin))
                                ' A cross join writes both of its tables itself and may open a
                                ' Where inside FROM, setting _WhereAdded.
                                .Append(Me.BuildCrossJoinClause(tableJoin))

                                Exit Select
                            Case (CInt(JoinType.InnerJoin))
                                ' Inner and all three outer join types share one builder, which
                                ' writes the left table only for the first join in TableJoins.
                                .Append(Me.BuildInnerOuterJoinClause(tableJoin))

                                Exit Select
                            Case (CInt(JoinType.LeftOuterJoin))
                                .Append(Me.BuildInnerOuterJoinClause(tableJoin))

                                Exit Select
                            Case (CInt(JoinType.RightOuterJoin))
                                .Append(Me.BuildInnerOuterJoinClause(tableJoin))

                                Exit Select
                            Case (CInt(JoinType.FullOuterJoin))
                                .Append(Me.BuildInnerOuterJoinClause(tableJoin))

                                Exit Select
                        End Select
                        ' After the first of several joins the next join starts on an indented new
                        ' line; after every later join, and after a single join, only a line break
                        ' is written.
                        If tableCounter < Me.TableJoins.Count - 1 AndAlso tableCounter = 0 Then
                            .Append(Environment.NewLine)
                            MyBase.IndentLevel = 1
                            .Append(MyBase.InsertTabs(0))
                        Else
                            .Append(Environment.NewLine)
                        End If
                    Next
                End If

            End With
            If sb_From.Length > 0 Then
                Return "From" & MyBase.InsertTabs(1) & sb_From.ToString
            Else
                Return ""
            End If
        End Function

        ''' <summary>
        ''' Builds WHERE from the column conditions of every Normal table join, then the free-form
        ''' WhereExpressions, and appends the standard parameter conditions from
        ''' BuildWhereParametersClause. It opens with Where, or with And when a cross join in FROM
        ''' has already written a Where. The TabHelper indent is paired with the Unindent in the
        ''' Finally block, so the tab depth is restored even if building throws.
        ''' </summary>
        Protected Overridable Function BuildWhereClause() As String
            Dim intVal_This_TabIndex As Integer = 0
            Dim table_JoinObject As TableJoin
            Dim colJoinObject As ColumnJoin
            Dim sb_Where As New System.Text.StringBuilder

            ''''''''''''''''''''''''''''
            ' We are starting a new where
            ' clause section, therefore
            ' lets indent the tabs so the
            ' GetTabs code will get the proper amount of tabs...
            MyBase.TabHelper.Indent()

            Try
                With sb_Where
                    ' Build the Join portion of the where clause
                    For i As Integer = 0 To (Me.TableJoins.Count - 1)
                        table_JoinObject = Me.TableJoins.Item(i)
                        If table_JoinObject.TableJoinType = JoinType.Normal Then
                            For j As Integer = 0 To (table_JoinObject.ColumnJoins.Count - 1)
                                ' Insert the seperator between fields
                                If intVal_This_TabIndex < sb_Where.Length Then
                                    ' intVal_This_TabIndex holds the buffer length just after the
                                    ' last separator, so a separator is written only when text has
                                    ' been appended since; of two column joins, the first is
                                    ' written bare and the second gets ' And ' and tabs in front.
                                    .Append(" And " + MyBase.InsertTabs(1))
                                    intVal_This_TabIndex = sb_Where.Length
                                End If

                                colJoinObject = table_JoinObject.ColumnJoins.Item(j)

                                ' Each condition qualifies both columns by the join tables'
                                ' aliases, puts the operator text between them exactly as
                                ' QueryOperatorStringValue returns it, and ends the line.
                                .Append((table_JoinObject.Table1.QualifiedAlias + ".") & colJoinObject.Table1Column.QualifiedName)
                                .Append(MyBase.QueryOperatorStringValue(colJoinObject.QueryOperator))
                                .Append((table_JoinObject.Table2.QualifiedAlias + ".") & colJoinObject.Table2Column.QualifiedName)
                                .Append(Environment.NewLine)
                            Next
                        End If
                    Next

                    ' Now add the Where Expressions

                    For Each whereClause As Object In Me.WhereExpressions
                        ' Where expressions are joined by And and each starts on a new line at the
                        ' TabHelper's current depth, so the first one also follows any join
                        ' conditions with an And.
                        If sb_Where.Length > 0 Then
                            sb_Where.Append(" And ")
                        End If

                        .Append(Environment.NewLine)
                        .Append(MyBase.TabHelper.GetTabs())
                        .Append(whereClause.ToString)
                    Next

                    'We "clean" the Where Clause string of the trailing And
                    'and the tab that are left behind.
                    If sb_Where.ToString.TrimEnd().EndsWith("And") Then
                        ' When the trimmed text ends in And, the last tab character and then the
                        ' last And are each removed at the position LastIndexOf finds for them.
                        sb_Where.Remove(sb_Where.ToString.LastIndexOf(ChrW(C_TAB_CHAR)), 1)
                        sb_Where.Remove(sb_Where.ToString.LastIndexOf("And"), 3)
                    End If

                End With

                ' Build the standard parameters on this table (if any)
                If sb_Where.Length > 0 Then
                    ' Parameter conditions are appended only when BuildWhereParametersClause
                    ' yields text; parameters whose column has neither name nor alias produce
                    ' none.
                    If (Me.Parameters).Count > 0 Then
                        Dim t As String = Me.BuildWhereParametersClause
                        If t.Length > 0 Then
                            sb_Where.Append(" And" & MyBase.InsertTabs(1) & Me.BuildWhereParametersClause)
                        End If
                    End If

                    ' _WhereAdded comes from BuildCrossJoinClause during BuildFromClause; when
                    ' set, FROM already ended with Where and its condition, so this clause
                    ' continues it with And.
                    If _WhereAdded Then
                        Return "And" & MyBase.InsertTabs(1) & sb_Where.ToString
                    Else
                        Return "Where" & MyBase.InsertTabs(1) & sb_Where.ToString
                    End If
                Else
                    ' With no join or expression text, the parameters alone decide whether any
                    ' clause is returned; otherwise the result is the empty string.
                    If (Me.Parameters).Count > 0 Then
                        If _WhereAdded Then
                            sb_Where.Append("And" & MyBase.InsertTabs(1) & Me.BuildWhereParametersClause)
                        Else
                            Dim t As String = Me.BuildWhereParametersClause
                            If t.Length > 0 Then
                                sb_Where.Append("Where" & MyBase.InsertTabs(1) & t)
                            End If
                        End If
                    End If

                    Return sb_Where.ToString
                End If
            Finally
                ''''''''''''''''''''''''''''
                ' We are ending the where
                ' clause, therefore we bounce
                ' back into the previous where clause setting
                MyBase.TabHelper.Unindent()
            End Try
        End Function


        ''' <summary>
        ''' Builds the where clause for the standard parameters, joining
        ''' the clauses based on their conjunction types
        ''' </summary>
        Protected Overridable Function BuildWhereParametersClause() As String
            Dim paramCounter As Integer
            Dim paramItem As IParameterItem
            Dim sb_Where As New StringBuilder


            With sb_Where

                ' Each written parameter becomes alias.column, the operator and the parameter
                ' name, with optional parentheses, and items after the first are preceded by Or or
                ' And taken from that item's own ConjunctionType.
                For paramCounter = 0 To (Me.Parameters.Count - 1)
                    paramItem = Me.Parameters.Item(paramCounter)

                    ' Parameters whose column has neither a name nor an alias are skipped entirely
                    ' and add no text or separator.
                    If paramItem.Column.Name.Length > 0 OrElse paramItem.Column.Alias.Length > 0 Then
                        ' Add new operator clause with prefixing AND | OR
                        If (sb_Where.Length > 0) Then
                            ' Only ParameterItem instances carry a conjunction, so another
                            ' IParameterItem after the first is appended with no And or Or in
                            ' front of it.
                            If TypeOf paramItem Is ParameterItem Then
                                If (CType(paramItem, ParameterItem).ConjunctionType = ConjunctionType.Or) Then
                                    .Append(" Or")
                                    .Append(MyBase.InsertTabs(0))
                                Else
                                    .Append(" And")
                                    .Append(MyBase.InsertTabs(0))
                                End If
                            End If
                        End If
                        If TypeOf paramItem Is ParameterItem AndAlso CType(paramItem, ParameterItem).ParentheseOpen Then
                            .Append("(")
                        End If

                        ' Now the expression, qualified like the FROM clause: by the alias of the
                        ' request's table of that name (or alias) where there is one.
                        Dim whereTable As IBaseSQLObject = Me.Tables.Item(paramItem.Table.Name)
                        ' Tables.Item by name gives Nothing when no request table matches, and the
                        ' parameter's own table then supplies the alias that qualifies the column.
                        If whereTable Is Nothing Then whereTable = paramItem.Table
                        .Append((whereTable.QualifiedAlias + ".") & paramItem.Column.QualifiedName)
                        .Append(" " & MyBase.QueryOperatorStringValue(paramItem.QueryOperator) & " ")
                        ' IsNull and NotNull take no operand, so the parameter name is left out
                        ' and the condition ends with the operator text.
                        If Not ((paramItem.QueryOperator = QueryOperatorType.IsNull) OrElse (paramItem.QueryOperator = QueryOperatorType.NotNull)) Then
                            .Append(paramItem.ParameterName)
                        End If

                        If (CType(paramItem, ParameterItem).ParentheseClose) Then
                            .Append(")")
                        End If

                        ' Every item except the last in Parameters ends with a line break, and any
                        ' non-empty result gets one more below.
                        If (paramCounter < (Me.Parameters.Count - 1)) Then
                            .Append(Environment.NewLine)
                        End If
                    End If
                Next paramCounter
            End With

            If sb_Where.Length > 0 Then
                sb_Where.Append(Environment.NewLine)
            End If

            Return sb_Where.ToString
        End Function

        ''' <summary>
        ''' Writes Group By with each column as table alias, a dot and column on its own indented
        ''' line, separated by commas, and collects each column's non-empty HavingClause text,
        ''' joined by AND, into one Having after the list. Having text comes only from grouped
        ''' columns, so with no group columns the result is empty.
        ''' </summary>
        Protected Overridable Function BuildGroupByClause() As String
            Dim GroupByColumn As IGroupByColumn

            Dim sb_GroupBy As StringBuilder
            Dim sb_Having As New StringBuilder

            Dim counter As Integer
            sb_GroupBy = New StringBuilder

            With sb_GroupBy
                ' Build the GROUP BY Clause
                If Me.GroupByColumns.Count > 0 Then
                    .Append("Group By")
                    .Append(Environment.NewLine)
                    .Append(MyBase.InsertTabs(1))
                End If

                For counter = 0 To (Me.GroupByColumns.Count - 1)
                    GroupByColumn = Me.GroupByColumns.Item(counter)

                    .Append(GroupByColumn.QualifiedTableAlias + "." & GroupByColumn.QualifiedName)

                    If counter < Me.GroupByColumns.Count - 1 Then
                        .Append(",")
                        .Append(Environment.NewLine)
                        .Append(MyBase.InsertTabs(1))
                    End If

                    ' Add in the Having clauses as we go
                    If Not GroupByColumn.HavingClause.HavingClause Is Nothing AndAlso GroupByColumn.HavingClause.HavingClause.Length > 0 Then
                        If sb_Having.Length > 0 Then
                            sb_Having.Append(" AND ")
                        End If

                        sb_Having.Append(GroupByColumn.HavingClause.HavingClause)

                    End If
                Next
            End With

            ' Now finish off the having clauses
            If sb_GroupBy.Length > 0 Then
                ' For example, columns c.Region and c.Year with having texts A and B give Group
                ' By, the two columns on indented lines, a line break, then Having A AND B.
                sb_GroupBy.Append(Environment.NewLine)
                If sb_Having.Length > 0 Then
                    sb_GroupBy.Append("Having ")
                    sb_GroupBy.Append(sb_Having.ToString)
                End If
            End If

            Return sb_GroupBy.ToString
        End Function

        ''' <summary>
        ''' Writes Order By with each column as table alias, dot and column plus ASC or DESC from
        ''' SortAscending, comma-separated on indented lines, and ends with a line break; no columns
        ''' gives an empty string.
        ''' </summary>
        Protected Overridable Function BuildOrderByClause() As String
            Dim OrderByColumn As IOrderByColumn

            Dim sb_OrderBy As New StringBuilder

            Dim counter As Integer

            With sb_OrderBy
                ' Build the ORDER BY Clause
                If Me.OrderByColumns.Count > 0 Then
                    .Append("Order By")
                    .Append(Environment.NewLine)
                    .Append(MyBase.InsertTabs(1))
                End If

                For counter = 0 To (Me.OrderByColumns.Count - 1)
                    OrderByColumn = Me.OrderByColumns.Item(counter)

                    .Append(OrderByColumn.QualifiedTableAlias + "." & OrderByColumn.QualifiedName)

                    If (OrderByColumn.SortAscending) Then
                        .Append(" ASC")
                    Else
                        .Append(" DESC")
                    End If

                    If counter < Me.OrderByColumns.Count - 1 Then
                        .Append(",")
                        .Append(Environment.NewLine)
                        .Append(MyBase.InsertTabs(1))
                    End If
                Next
            End With
            If sb_OrderBy.Length > 0 Then
                sb_OrderBy.Append(Environment.NewLine)
            End If
            Return sb_OrderBy.ToString
        End Function

        ''' <summary>
        ''' Writes a table as its qualified name alone when its alias renders the same, otherwise
        ''' name, a space and alias; used when a Normal join lists all tables in FROM.
        ''' </summary>
        Protected Overridable Function BuildNormalTableJoinClause(ByVal TableToJoin As ITable) As String
            Dim sb_NormalJoinClause As New StringBuilder

            With sb_NormalJoinClause
                If TableToJoin.QualifiedName = TableToJoin.QualifiedAlias Then
                    .Append(TableToJoin.QualifiedName)
                Else
                    .Append(TableToJoin.QualifiedName & " " & TableToJoin.QualifiedAlias)
                End If
            End With

            Return sb_NormalJoinClause.ToString
        End Function

        ''' <summary>
        ''' Builds one inner or outer join: the left table (first join only), the join keyword, the
        ''' right table, then On with the column conditions in one pair of parentheses joined by
        ''' And. Later joins skip the left table and start at their keyword, so two joins chain as A
        ''' a, Inner Join B b On (...), then Left Outer Join C c On (...).
        ''' </summary>
        Protected Overridable Function BuildInnerOuterJoinClause(ByVal TableJoinObject As ITableJoin) As String
            Dim columncounter As Integer
            Dim colJoinObject As ColumnJoin

            Dim sb_Join As New StringBuilder

            With sb_Join
                ' Insert the Primary Source Table Name (only if its first load and not a differential...)
                If Not (Me.TableJoins Is Nothing) AndAlso Me.TableJoins.Count > 0 AndAlso Me.TableJoins(0) Is TableJoinObject Then
                    If TableJoinObject.Table1.QualifiedName = TableJoinObject.Table1.QualifiedAlias Then
                        .Append(TableJoinObject.Table1.QualifiedName)
                    Else
                        .Append(TableJoinObject.Table1.QualifiedName & " " & TableJoinObject.Table1.QualifiedAlias)
                    End If

                    .Append(Environment.NewLine)
                End If

                MyBase.IndentLevel = 1
                ' Normal and CrossJoin write no keyword here; BuildFromClause sends those types to
                ' other builders.
                Select Case TableJoinObject.TableJoinType
                    Case JoinType.Normal
                        ' Do Nothing when its NORMAL...
                        Exit Select
                    Case JoinType.CrossJoin
                        ' Build CROSSJOIN
                        ' Do nothing...
                        Exit Select
                    Case JoinType.InnerJoin
                        .Append(InsertTabs(0))
                        .Append(" Inner Join ")
                        Exit Select
                    Case JoinType.LeftOuterJoin
                        .Append(InsertTabs(0))
                        .Append("Left Outer Join ")
                        Exit Select
                    Case JoinType.RightOuterJoin
                        .Append(InsertTabs(0))
                        .Append(" Right Outer Join ")
                        Exit Select
                    Case JoinType.FullOuterJoin
                        .Append(InsertTabs(0))
                        .Append(" Full Outer Join ")
                        Exit Select
                End Select

                If (TableJoinObject.Table2.QualifiedName = TableJoinObject.Table2.QualifiedAlias) Then
                    .Append(TableJoinObject.Table2.QualifiedName)
                Else
                    .Append(TableJoinObject.Table2.QualifiedName & " " & TableJoinObject.Table2.QualifiedAlias)
                End If

                .Append(Environment.NewLine)
                MyBase.IndentLevel = 1
                ' The On keyword goes on its own indented line before the opening parenthesis.
                .Append(InsertTabs(0) & "On" & InsertTabs(1))
                .Append("(")


                For columncounter = 0 To (TableJoinObject.ColumnJoins.Count - 1)

                    colJoinObject = CType(TableJoinObject.ColumnJoins.Item(columncounter), ColumnJoin)

                    ' Each side is qualified by the column's own table alias when it has one,
                    ' otherwise by the alias of the join's table on that side, so a condition can
                    ' name a table other than the two joined here.
                    .Append((GetFirstNotEmptyArgument(colJoinObject.Table1Column.QualifiedTableAlias, TableJoinObject.Table1.QualifiedAlias)) & "." & colJoinObject.Table1Column.QualifiedName)
                    .Append(" " & MyBase.QueryOperatorStringValue(colJoinObject.QueryOperator) & " ")
                    .Append((GetFirstNotEmptyArgument(colJoinObject.Table2Column.QualifiedTableAlias, TableJoinObject.Table2.QualifiedAlias)) & "." & colJoinObject.Table2Column.QualifiedName)

                    ' Conditions after the first go on new lines prefixed with And.
                    If columncounter < TableJoinObject.ColumnJoins.Count - 1 Then
                        .Append(Environment.NewLine)
                        .Append(MyBase.InsertTabs(0) & "And" & MyBase.InsertTabs(1))
                    End If
                Next

                .Append(")")
            End With

            Return sb_Join.ToString
        End Function
        ''' <summary>
        ''' Returns the first argument unless it is Nothing or empty, in which case the second is
        ''' returned as is, even if it is empty too.
        ''' </summary>
        Private Function GetFirstNotEmptyArgument(firstArgument As String, secondArgument As String) As String
            If firstArgument Is Nothing Then
                Return secondArgument
            End If
            If firstArgument.Length <= 0 Then
                Return secondArgument
            End If
            Return firstArgument
        End Function
        ''' <summary>
        ''' Set by BuildCrossJoinClause when it writes its own Where and read by BuildWhereClause,
        ''' so it takes effect only because FROM is built before WHERE; no code here sets it back to
        ''' False.
        ''' </summary>
        Private _WhereAdded As Boolean
        ''' <summary>
        ''' Writes T1 Cross Join T2, each table with its alias when that differs from its name; any
        ''' column joins become a Where with parenthesised conditions joined by And right inside
        ''' FROM, e.g. a Cross Join b, a new line, then Where, tabs, and (a.X op b.Y).
        ''' </summary>
        Protected Overridable Function BuildCrossJoinClause(ByVal TableJoinObject As ITableJoin) As String
            Dim colCounter As Integer
            Dim colJoinObject As IColumnJoin

            Dim sb_CrossJoin As New StringBuilder

            With sb_CrossJoin
                If (TableJoinObject.Table1.QualifiedName = TableJoinObject.Table1.QualifiedAlias) Then
                    .Append(TableJoinObject.Table1.QualifiedName)
                Else
                    .Append((TableJoinObject.Table1.QualifiedName & " ") & TableJoinObject.Table1.QualifiedAlias)
                End If

                .Append(" Cross Join ")

                If (TableJoinObject.Table2.QualifiedName = TableJoinObject.Table2.QualifiedAlias) Then
                    .Append(TableJoinObject.Table2.QualifiedName)
                Else
                    .Append((TableJoinObject.Table2.QualifiedName & " ") & TableJoinObject.Table2.QualifiedAlias)
                End If

                If (TableJoinObject.ColumnJoins.Count > 0) Then
                    .Append(Environment.NewLine)
                    .Append("Where" & InsertTabs(0) & "(")

                    ' Records that a Where now exists so BuildWhereClause opens with And instead.
                    _WhereAdded = True

                    For colCounter = 0 To (TableJoinObject.ColumnJoins.Count - 1)

                        colJoinObject = TableJoinObject.ColumnJoins.Item(colCounter)

                        .Append((TableJoinObject.Table1.QualifiedAlias & ".") & colJoinObject.Table1Column.QualifiedName)
                        .Append((" " & MyBase.QueryOperatorStringValue(colJoinObject.QueryOperator)) & " ")
                        .Append((TableJoinObject.Table2.QualifiedAlias & ".") & colJoinObject.Table2Column.QualifiedName)

                        If (colCounter < (TableJoinObject.ColumnJoins.Count - 1)) Then
                            .Append(Environment.NewLine)
                            .Append("And" & MyBase.InsertTabs(1))
                        End If
                    Next colCounter

                    .Append(")")
                End If
            End With

            Return sb_CrossJoin.ToString
        End Function

#End Region

    End Class

    ''' -----------------------------------------------------------------------------
    ''' <exclude />
    ''' 
    ''' <summary>
    ''' 	Represents a SELECT request that returns a window of rows through a cursor.
    ''' </summary>
    <Serializable()>
    Public Class SelectWindowRequest
        Inherits SelectRequest

#Region "Constructors"

        ' This is a protected overridable constructor that is provided for protected derived
        ' overriding the persistence behaviour plugin of the selects object as the default constructor.
        ' - This constructor must be as LIGHT as possible so that it only initialises
        Protected Sub New(ByVal rowsToSelect As Integer, ByVal startRowIndex As Integer)
            ' SelectRequest's parameterless constructor runs implicitly first, so its collections
            ' exist before the window values are stored.
            Me.RowsToSelect = rowsToSelect
            Me.StartFromRecord = startRowIndex
        End Sub

        ''' ----------------------------------------------------------------------------
        ''' <exclude />
        ''' 
        ''' <summary>
        ''' 	Creates a SelectWindowRequest with the passed Name, row count and start row.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal rowsToSelect As Integer, ByVal startRowIndex As Integer)
            MyBase.New(Name)
            Me.RowsToSelect = rowsToSelect
            Me.StartFromRecord = startRowIndex
        End Sub

#End Region

#Region "SelectWindowRequest Public Properties and Methods"
        Private _val_RowsToSelect As Integer
        Public Property RowsToSelect() As Integer
            Get
                Return _val_RowsToSelect
            End Get
            Set(ByVal Value As Integer)
                _val_RowsToSelect = Value
            End Set
        End Property

        Private _val_StartFromRecord As Integer
        Public Property StartFromRecord() As Integer
            Get
                Return _val_StartFromRecord
            End Get
            Set(ByVal Value As Integer)
                _val_StartFromRecord = Value
            End Set
        End Property

        Protected Overrides Function BuildSQL() As String
            Dim i As Integer
            Dim SQLString As New StringBuilder


            ' LOCAL confines the cursor name to the batch that declares it, and DYNAMIC gives a
            ' scrollable cursor, which the FETCH RELATIVE below needs.
            SQLString.Append("DECLARE Table_Cursor CURSOR LOCAL DYNAMIC FOR" & Environment.NewLine)
            SQLString.Append(MyBase.BuildSQL & Environment.NewLine)

            SQLString.Append("FOR READ ONLY " & Environment.NewLine)
            SQLString.Append("" & Environment.NewLine)
            SQLString.Append("" & Environment.NewLine)
            SQLString.Append("OPEN Table_Cursor" & Environment.NewLine)
            SQLString.Append("" & Environment.NewLine)

            ' With RowsToSelect zero or less no FETCH is written, so the script opens and closes
            ' the cursor without returning rows.
            If (Me.RowsToSelect > 0) Then
                ' On a freshly opened cursor FETCH RELATIVE n lands on row n, and each FETCH
                ' without INTO returns its own one-row result; the loop then adds RowsToSelect
                ' minus one FETCH NEXT lines. Example: StartFromRecord 11 and RowsToSelect 3 give
                ' FETCH RELATIVE 11 plus two FETCH NEXT, returning rows 11, 12 and 13.
                SQLString.Append("FETCH RELATIVE " & Me.StartFromRecord.ToString & " FROM Table_Cursor" & Environment.NewLine)
                For i = 0 To (Me.RowsToSelect - 2)
                    SQLString.Append("FETCH NEXT FROM Table_Cursor")
                    SQLString.Append(Environment.NewLine)
                Next
            End If

            SQLString.Append("" & Environment.NewLine)
            SQLString.Append("CLOSE Table_Cursor" & Environment.NewLine)
            SQLString.Append("DEALLOCATE Table_Cursor" & Environment.NewLine)

            SQLString.Append("" & Environment.NewLine)
            Return SQLString.ToString
        End Function

#End Region

    End Class

    ''' <exclude />
    <Serializable()>
    Public Class TableSchemaRequest
        Inherits SelectRequest
        Implements IQueryRequest

        ''' <summary>
        ''' Used as given in the FROM text and returned as MetadataTableName; the parameterless
        ''' constructor leaves it unset.
        ''' </summary>
        Private _TableName As String

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal TableName As String)
            MyBase.New(TableName)
            _TableName = TableName
        End Sub

        Protected Overrides Function BuildWhereClause() As String
            Return "Where 1 = 2"
        End Function

        Protected Overrides Function BuildSelectClause() As String
            Return "Select * "
        End Function

        Protected Overrides Function BuildFromClause() As String
            Return "From " + _TableName + " "
        End Function

        Protected Overrides Function BuildSQL() As String
            ' BuildSQL returns the whole statement directly, so the clause overrides above are not
            ' reached through it. 1 = 2 is never true, so the query returns the table's columns
            ' and their types but no rows, e.g. Select * From Orders Where 1 = 2.
            Return String.Format("Select * From {0} Where 1 = 2", _TableName)
        End Function

#Region "IQueryRequest Implementation"

        ReadOnly Property DiscardMetadata As Boolean Implements IQueryRequest.DiscardMetadata
            Get
                ' Always True for this request, whose result carries no rows.
                Return True
            End Get
        End Property

        ReadOnly Property MetadataTableName As String Implements IQueryRequest.MetadataTableName
            Get
                Return _TableName
            End Get
        End Property

        Public Shadows ReadOnly Property Parameters As IRequestParameters Implements IQueryRequest.Parameters
            Get
                ' Shadows rather than overrides, so callers using IQueryRequest or this type get
                ' Nothing while code typed as SelectRequest or BaseRequest still reaches the base
                ' Parameters.
                Return Nothing
            End Get
        End Property

        ReadOnly Property Request As IBaseRequest Implements IQueryRequest.Request
            Get
                ' The request to execute is this object itself.
                Return Me
            End Get
        End Property

#End Region

    End Class

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' The class represents a UNION request between multiple tables
    ''' </summary>
    <Serializable()>
    Public Class UnionSelectRequest
        Inherits BaseRequest
        Implements IUnionSelectRequest

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Default Constructor
        ''' </summary>
        Protected Sub New()
            MyBase.IndentLevel = 1
        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Creates a Union Request with the passed Name
        ''' </summary>
        Public Sub New(ByVal Name As String)
            Me.New()
            Me.Name = Name
        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Initialises a UnionSelectRequest with the specified name and union select requests
        ''' </summary>
        ''' <param name="Name">The name of the Union</param>
        ''' <param name="request1">The first request to be added to the request container</param>
        ''' <param name="request2">The second request to be added to the request container</param>
        Public Sub New(ByVal Name As String, ByVal request1 As ISelectRequest, ByVal request2 As ISelectRequest)
            Me.New(Name)

            ' Me.New(Name) reaches the protected constructor, where field initializers such as the
            ' SelectRequests collection have already run before these Add calls.
            Me.SelectRequests.Add(request1)
            Me.SelectRequests.Add(request2)
        End Sub

        Private _val_SelectRequests As ISelectRequests = New SelectRequests
        ''' <summary>
        ''' Joins each member's SQL with UNION, adding ALL when All is set. Example: two members
        ''' with All True give the first SQL, a line break, UNION ALL, a line break, then the
        ''' second; no members give an empty string and one member gives its SQL alone.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String
            Dim sql As New StringBuilder
            For Each selectRequest As ISelectRequest In Me.SelectRequests
                ' The separator is written only once text exists, so the first member gets none.
                If (sql.Length > 0) Then
                    sql.Append(Environment.NewLine)
                    sql.Append("UNION ")
                    If Me.All Then
                        sql.Append("ALL")
                    End If
                    sql.Append(Environment.NewLine)
                End If

                ' Each member renders itself through its own SQL property, so its own clause
                ' builders decide its text.
                sql.Append(selectRequest.SQL)
            Next

            Return sql.ToString
        End Function

        Public ReadOnly Property SelectRequests As ISelectRequests Implements IUnionSelectRequest.SelectRequests
            Get
                Return _val_SelectRequests
            End Get
        End Property

        Private _val_All As Boolean
        ''' <summary>
        ''' False writes UNION, which removes duplicate rows across the members; True writes UNION
        ''' ALL, which keeps them.
        ''' </summary>
        Public Property All() As Boolean Implements IUnionSelectRequest.All
            Get
                Return _val_All
            End Get
            Set(ByVal Value As Boolean)
                _val_All = Value
            End Set
        End Property
    End Class
End Namespace
