' Models the parts of SQL statements as serializable objects: a SelectTable with its result, GROUP
' BY and ORDER BY columns and aggregate expressions, and typed collections for columns, joins,
' definitions and expressions. SelectTable creates its four collections in its protected
' constructor. Its public constructors chain into that one and then set the result columns'
' TableName and TableAlias. Two event handlers keep those values in step when the table's Name or
' Alias later changes. Each collection wraps the base collection's List with typed Add, Remove and
' Item members. Some collections skip an item already present and return its index, while others
' always append. The name-based Remove overloads delete only the first match.
Namespace SqlObjects
''' <summary>
''' A Table that also holds the pieces of a SELECT: result columns, GROUP BY and ORDER BY columns,
''' aggregate expressions and an optional table-valued function. Only the constructor assigns the
''' four collection fields, and their properties are read-only, so callers change the collections in
''' place and never replace them.
''' </summary>
<Serializable()> _
Public Class SelectTable
    Inherits Table
    Implements ISelectTable


    ''' <summary>
    ''' Keeps its own TableName and TableAlias apart from this table's. The constructors seed them,
    ''' and the rename handlers below keep them in step.
    ''' </summary>
    Private _ResultColumns As IResultColumns
    Private _OrderByColumns As IOrderByColumns
    Private _GroupByColumns As IGroupByColumns
    Private _AggregrateExpressions As IAggregrateExpressions

    ''' <summary>
    ''' Stays Nothing until a caller sets TableValuedFunction, because no constructor assigns it.
    ''' </summary>
    Private _val_TableValuedFunction As IInvokeFunctionExpression
    ''' <summary>
    ''' For creating a select query.  Do not allow a blank tablename/alias
    ''' </summary>
    Protected Sub New()

        ' Name and Alias are set before any collection exists. Any NameChanged or AliasChanged
        ' raised by these two assignments therefore finds _ResultColumns still Nothing, which is
        ' why both handlers check for Nothing first.
        Name = ""
        [Alias] = ""
        _ResultColumns = New ResultColumns()
        _GroupByColumns = New GroupByColumns()
        _OrderByColumns = New OrderByColumns()
        _AggregrateExpressions = New AggregrateExpressions()
    End Sub


    ''' <summary>
    ''' The alias defaults to the table name. For example, New SelectTable("Orders") ends with Name
    ''' "Orders", Alias "Orders", and result columns whose TableName and TableAlias are both
    ''' "Orders".
    ''' </summary>
    Public Sub New(ByVal TableName As String)
        Me.New()
        Name = TableName
        [Alias] = TableName
        ' The collection's values are set directly rather than left to the handlers, which only
        ' copy a change when the collection still holds the previous value.
        _ResultColumns.TableName = TableName
        _ResultColumns.TableAlias = TableName
    End Sub
    ''' <summary>
    ''' Columns may be Nothing, which gives the same result as the one-argument constructor. Each
    ''' column goes through ResultColumns.Add(IColumn), which wraps its Name and Alias in a new
    ''' ResultColumn instead of storing the passed object.
    ''' </summary>
    Public Sub New(ByVal TableName As String, ByVal Columns As IColumns)
        Me.New(TableName)
        If Columns IsNot Nothing Then
            For Each col As IColumn In Columns
                _ResultColumns.Add(col)
            Next
        End If

        _ResultColumns.TableName = TableName
        _ResultColumns.TableAlias = TableName
    End Sub
    ''' <summary>
    ''' Chains through New(TableName), which first sets Alias to the table name, and then replaces
    ''' it. Me. is needed because the parameter named Alias hides the property. For example, New
    ''' SelectTable("Orders", "o") ends with Name "Orders", Alias "o" and ResultColumns.TableAlias
    ''' "o".
    ''' </summary>
    Public Sub New(ByVal TableName As String, ByVal [Alias] As String)
        Me.New(TableName)
        Me.Alias = [Alias]
        _ResultColumns.TableName = TableName
        _ResultColumns.TableAlias = [Alias]
    End Sub
    ''' <summary>
    ''' Columns are added only after the alias is final. A Nothing Columns adds nothing.
    ''' </summary>
    Public Sub New(ByVal TableName As String, ByVal [Alias] As String, ByVal Columns As IColumns)
        Me.New(TableName, [Alias])
        If Columns IsNot Nothing Then
            For Each col As IColumn In Columns
                _ResultColumns.Add(col)
            Next
        End If

        _ResultColumns.TableName = TableName
        _ResultColumns.TableAlias = [Alias]
    End Sub
    ''' <summary>
    ''' Returns the live collection, not a copy, so items a caller adds here belong to this table.
    ''' </summary>
    Public ReadOnly Property AggregateExpressions As IAggregrateExpressions Implements ISelectTable.AggregateExpressions
        Get
            Return _AggregrateExpressions
        End Get
    End Property

    Public ReadOnly Property ResultColumns() As IResultColumns Implements ISelectTable.ResultColumns
        Get
            Return _ResultColumns

        End Get

    End Property
    Public ReadOnly Property GroupByColumns() As IGroupByColumns Implements ISelectTable.GroupByColumns
        Get
            Return _GroupByColumns

        End Get
    End Property
    Public ReadOnly Property OrderByColumns() As IOrderByColumns Implements ISelectTable.OrderByColumns
        Get
            Return _OrderByColumns
        End Get
    End Property
    ''' <summary>
    ''' Read and written as is, with no checks; Nothing is allowed and is the starting value.
    ''' </summary>
    Public Property TableValuedFunction() As IInvokeFunctionExpression Implements ISelectTable.TableValuedFunction
        Get
            Return _val_TableValuedFunction
        End Get
        Set(ByVal value As IInvokeFunctionExpression)
            _val_TableValuedFunction = value
        End Set
    End Property
    ''' <summary>
    ''' Follows a rename of this table only when the result columns still show the old name. For
    ''' example, renaming "Orders" to "Sales" moves a TableName of "Orders" to "Sales", while a
    ''' TableName a caller had set to "Archive" stays "Archive".
    ''' </summary>
    Private Sub TableNameChanged(ByVal OldName As String, ByVal NewName As String) Handles MyBase.NameChanged

        If _ResultColumns IsNot Nothing Then

            If _ResultColumns.TableName = OldName Then
                _ResultColumns.TableName = NewName
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule as the name handler: the collection's TableAlias moves from "o" to "ord" only if
    ''' it was "o" when the alias changed.
    ''' </summary>
    Private Sub TableAliasChanged(ByVal OldAlias As String, ByVal NewAlias As String) Handles MyBase.AliasChanged
        If _ResultColumns IsNot Nothing Then

            If _ResultColumns.TableAlias = OldAlias Then
                _ResultColumns.TableAlias = NewAlias
            End If

        End If


    End Sub
End Class
''' <summary>
''' A named object with an alias. Unlike SelectTable, the one-argument constructor leaves Alias as
''' "" instead of copying the table name into it.
''' </summary>
<Serializable()> _
Public Class Table
    Inherits BaseSQLObject
    Implements ITable
    ''' <summary>
    ''' For creating a select query.  Do not allow a blank tablename
    ''' </summary>
    Protected Sub New()


        Name = ""
        [Alias] = ""
    End Sub


    Public Sub New(ByVal TableName As String)
        Me.New()
        Name = TableName
    End Sub


    ''' <summary>
    ''' Ends with Name equal to TableName and Alias equal to the argument. Me. is needed because the
    ''' parameter named Alias hides the property.
    ''' </summary>
    Public Sub New(ByVal TableName As String, ByVal [Alias] As String)
        Me.New(TableName)
        Name = TableName
        Me.Alias = [Alias]
    End Sub

End Class
''' <summary>
''' A typed collection of aggregate expressions that holds each item at most once.
''' </summary>
<Serializable()> _
Public Class AggregrateExpressions
    Inherits BaseCollection
    Implements IAggregrateExpressions
    ''' <summary>
    ''' Returns the item's index either way. In a list of two items, the first Add of a new item
    ''' returns 2, and adding the same item again returns 2 and leaves the count at three.
    ''' </summary>
    Public Function Add(ByVal Item As IAggregrateExpression) As Integer Implements IAggregrateExpressions.Add
        If List.Contains(Item) = False Then
            Return List.Add(Item)
        Else

            Return List.IndexOf(Item)

        End If

    End Function
    ''' <summary>
    ''' Removing an item that is not in the list does nothing and does not throw.
    ''' </summary>
    Public Sub Remove(ByVal Item As IAggregrateExpression) Implements IAggregrateExpressions.Remove
        If List.Contains(Item) = True Then
            List.Remove(Item)
        End If
    End Sub
    ''' <summary>
    ''' Valid indexes run from 0 to Count - 1. With three items, -1 or 3 throws
    ''' IndexOutOfRangeException, and on an empty list every index throws.
    ''' </summary>
    Public ReadOnly Property Item(ByVal Index As Integer) As IAggregrateExpression Implements IAggregrateExpressions.Item
        Get
            If Index >= 0 AndAlso Index <= List.Count - 1 Then
                Return CType(List.Item(Index), IAggregrateExpression)
            Else
                Throw New IndexOutOfRangeException
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the first expression whose FunctionArgument matches, ignoring case, so "amount"
    ''' finds "Amount". Returns Nothing when none matches. This overload is not Default, so callers
    ''' write .Item("amount").
    ''' </summary>
    ReadOnly Property Item(ByVal FunctionArgument As String) As IAggregrateExpression
        Get
            Dim aggregateFunctionArgument As IAggregrateExpression

            For Each aggregateFunctionArgument In List
                If String.Compare(aggregateFunctionArgument.FunctionArgument, FunctionArgument, True) = 0 Then
                    Return aggregateFunctionArgument
                End If
            Next
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' The argument and the alias must both match, each ignoring case. The first such expression
    ''' wins, and Nothing means no match.
    ''' </summary>
    ReadOnly Property Item(ByVal FunctionArgument As String, ByVal [Alias] As String) As IAggregrateExpression
        Get
            Dim aggregateFunction As IAggregrateExpression

            For Each aggregateFunction In List
                If String.Compare(aggregateFunction.FunctionArgument, FunctionArgument, True) = 0 Then
                    If String.Compare(aggregateFunction.Alias, [Alias], True) = 0 Then

                        Return aggregateFunction
                    End If
                End If
            Next
            Return Nothing
        End Get
    End Property

End Class
''' <summary>
''' A typed collection of plain columns that holds each item at most once.
''' </summary>
<Serializable()> _
Public Class Columns
    Inherits BaseCollection
    Implements IColumns

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Uses the name as the alias too, so Add("Id") behaves like Add("Id", "Id").
    ''' </summary>
    Public Function Add(ByVal Name As String) As Integer Implements IColumns.Add
        Return Add(Name, Name)
    End Function
    Public Function Add(ByVal Name As String, ByVal [Alias] As String) As Integer Implements IColumns.Add
        Return Add(New Column(Name, [Alias]))
    End Function
    ''' <summary>
    ''' All the Add overloads end here. An item already present keeps its place, and its existing
    ''' index is returned.
    ''' </summary>
    Public Overridable Function Add(ByVal Item As IColumn) As Integer Implements IColumns.Add
        If List.Contains(Item) = False Then
            Return List.Add(Item)
        Else

            Return List.IndexOf(Item)

        End If
    End Function
    Public Sub Remove(ByVal Name As String) Implements IColumns.Remove
        Remove(Name, Name)
    End Sub
    ''' <summary>
    ''' Compares Name only, so the first column with that name is removed whatever its alias is. An
    ''' empty collection skips the loop.
    ''' </summary>
    Public Sub Remove(ByVal Name As String, ByVal [Alias] As String) Implements IColumns.Remove

        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).Name = Name Then

                ' Exit For is required. The upper bound is fixed when the loop starts, and after
                ' RemoveAt the later items shift down by one. Going on would reach an index past
                ' the new end, where the indexer throws.
                RemoveAt(index)
                Exit For
            End If


        Next index
    End Sub
    Public Overridable Sub Remove(ByVal Item As IColumn) Implements IColumns.Remove
        If List.Contains(Item) = True Then
            List.Remove(Item)
        End If
    End Sub

    ''' <summary>
    ''' Valid indexes run from 0 to Count - 1. Anything else, including any index on an empty
    ''' collection, throws IndexOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As IColumn
        Get
            If Index >= 0 AndAlso Index <= List.Count - 1 Then
                Return CType(List.Item(Index), IColumn)
            Else
                Throw New System.IndexOutOfRangeException
            End If
        End Get
    End Property
End Class
''' <summary>
''' A typed collection of GROUP BY entries. Each entry is keyed by table name, table alias and
''' column alias.
''' </summary>
<Serializable()> _
Public Class GroupByColumns
    Inherits BaseCollection
    Implements IGroupByColumns

    Private _TableName As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Wraps the three values in a new GroupByColumn. The other Add overloads reach the list
    ''' through here.
    ''' </summary>
    Public Function Add(ByVal TableName As String, ByVal TableAlias As String, ByVal ColumnAlias As String) As Integer Implements IGroupByColumns.Add
        Return Add(New GroupByColumn(TableName, TableAlias, ColumnAlias))
    End Function
    ''' <summary>
    ''' Reads both the name and the alias from the table, so Table must not be Nothing.
    ''' </summary>
    Public Function Add(ByVal Table As ITable, ByVal ColumnAlias As String) As Integer Implements IGroupByColumns.Add
        Return Add(Table.Name, Table.Alias, ColumnAlias)
    End Function
    ''' <summary>
    ''' Takes the column's Alias, not its Name, as the grouped column, together with its table name
    ''' and table alias.
    ''' </summary>
    Public Function Add(ByVal Item As IColumn) As Integer Implements IGroupByColumns.Add
        Return Add(Item.TableName, Item.TableAlias, Item.Alias)
    End Function
    ''' <summary>
    ''' An entry already in the list is not added again, and its existing index is returned.
    ''' </summary>
    Public Function Add(ByVal Item As IGroupByColumn) As Integer Implements IGroupByColumns.Add
        If List.Contains(Item) = False Then
            Return List.Add(Item)
        Else

            Return List.IndexOf(Item)

        End If
    End Function
    Public Sub Remove(ByVal Table As ITable, ByVal ColumnAlias As String) Implements IGroupByColumns.Remove
        Remove(Table.Name, Table.Alias, ColumnAlias)
    End Sub

    ''' <summary>
    ''' All three values must be equal. Only the first matching entry is removed, and the loop stops
    ''' there because the removal shifts the later indexes.
    ''' </summary>
    Public Sub Remove(ByVal TableName As String, ByVal TableAlias As String, ByVal ColumnAlias As String) Implements IGroupByColumns.Remove

        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).TableName = TableName AndAlso Me(index).TableAlias = TableAlias AndAlso Me(index).Alias = ColumnAlias Then

                RemoveAt(index)
                Exit For
            End If


        Next index
    End Sub
    ''' <summary>
    ''' Builds the same key as Add(IColumn), so a column added that way can be removed that way.
    ''' </summary>
    Public Sub Remove(ByVal Item As IColumn) Implements IGroupByColumns.Remove
        Remove(Item.TableName, Item.TableAlias, Item.Alias)


    End Sub
    Public Overridable Sub Remove(ByVal Item As IGroupByColumn) Implements IGroupByColumns.Remove
        If List.Contains(Item) = True Then
            List.Remove(Item)
        End If
    End Sub
    Default Public ReadOnly Property Item(ByVal Index As Integer) As IGroupByColumn
        Get
            If Index >= 0 AndAlso Index <= List.Count - 1 Then
                Return CType(List.Item(Index), IGroupByColumn)
            Else
                Throw New System.IndexOutOfRangeException
            End If
        End Get
    End Property

End Class
''' <summary>
''' A typed collection of ORDER BY entries. Each entry is keyed by table alias and column alias and
''' carries a sort direction.
''' </summary>
<Serializable()> _
Public Class OrderByColumns
    Inherits BaseCollection
    Implements IOrderByColumns


    Private _TableAlias As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Only the table's Alias is used; its Name is not read.
    ''' </summary>
    Public Function Add(ByVal Table As ITable, ByVal ColumnAlias As String, ByVal SortAscending As Boolean) As Integer Implements IOrderByColumns.Add
        Return Add(Table.Alias, ColumnAlias, SortAscending)
    End Function
    Public Function Add(ByVal TableAlias As String, ByVal ColumnAlias As String, ByVal SortAscending As Boolean) As Integer Implements IOrderByColumns.Add
        Return Add(New OrderByColumn(TableAlias, ColumnAlias, SortAscending))
    End Function
    ''' <summary>
    ''' Sorts ascending, keyed by the column's TableAlias and Alias.
    ''' </summary>
    Public Function Add(ByVal Item As IColumn) As Integer Implements IOrderByColumns.Add
        Return Add(Item.TableAlias, Item.Alias, True)
    End Function
    Public Function Add(ByVal Item As IOrderByColumn) As Integer Implements IOrderByColumns.Add
        If List.Contains(Item) = False Then
            Return List.Add(Item)
        Else

            Return List.IndexOf(Item)

        End If
    End Function
    Public Sub Remove(ByVal Table As ITable, ByVal ColumnAlias As String, ByVal SortAscending As Boolean) Implements IOrderByColumns.Remove
        Remove(Table.Alias, ColumnAlias, SortAscending)
    End Sub
    ''' <summary>
    ''' Matches on table alias and column alias. The first match is removed and the loop stops.
    ''' </summary>
    Public Sub Remove(ByVal TableAlias As String, ByVal ColumnAlias As String, ByVal SortAscending As Boolean) Implements IOrderByColumns.Remove

        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).TableAlias = TableAlias AndAlso Me(index).Alias = ColumnAlias Then

                RemoveAt(index)
                Exit For
            End If
        Next index

    End Sub
    ''' <summary>
    ''' Builds the same key as Add(IColumn).
    ''' </summary>
    Public Sub Remove(ByVal Item As IColumn) Implements IOrderByColumns.Remove
        Remove(Item.TableAlias, Item.Alias, True)
    End Sub
    Public Overridable Sub Remove(ByVal Item As IOrderByColumn) Implements IOrderByColumns.Remove
        If List.Contains(Item) = True Then
            List.Remove(Item)
        End If
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As IOrderByColumn
        Get
            If Index >= 0 AndAlso Index <= List.Count - 1 Then
                Return CType(List.Item(Index), IOrderByColumn)
            Else
                Throw New System.IndexOutOfRangeException
            End If
        End Get
    End Property

End Class
''' <summary>
''' The result columns of a query, plus the table name and alias they belong to and a select-all
''' flag. The list can also hold aggregate expressions.
''' </summary>
<Serializable()> _
Public Class ResultColumns
    Inherits BaseCollection
    Implements IResultColumns


    Private _TableName As String
    Private _TableAlias As String

    Private _SelectAllColumns As Boolean
    ''' <summary>
    ''' Passes -1 as the output order when none is given. CShort makes the call pick the (String,
    ''' Int16) overload.
    ''' </summary>
    Public Function Add(ByVal ColumnName As String) As Integer Implements IResultColumns.Add
        Return Add(ColumnName, CShort(-1))
    End Function
    Public Function Add(ByVal ColumnName As String, ByVal OutputOrder As Int16) As Integer Implements IResultColumns.Add
        Return Add(New ResultColumn(ColumnName, OutputOrder))
    End Function
    ''' <summary>
    ''' Uses the same -1 output order as the single-name overload.
    ''' </summary>
    Public Function Add(ByVal Columnname As String, ByVal ColumnAlias As String) As Integer Implements IResultColumns.Add
        Return Add(Columnname, ColumnAlias, -1)
    End Function
    Public Function Add(ByVal Columnname As String, ByVal ColumnAlias As String, ByVal OutputOrder As Int16) As Integer Implements IResultColumns.Add
        Return Add(New ResultColumn(Columnname, ColumnAlias, OutputOrder))
    End Function

    ''' <summary>
    ''' Copies the column's Name and Alias into a new ResultColumn. Whether a second Add of the same
    ''' column counts as a duplicate therefore depends on how ResultColumn compares for equality.
    ''' </summary>
    Public Function Add(ByVal Item As IColumn) As Integer Implements IResultColumns.Add
        Return Add(New ResultColumn(Item.Name, Item.Alias))
    End Function
    ''' <summary>
    ''' Not part of IResultColumns. Lets an aggregate expression sit in the same list as the result
    ''' columns, with the same duplicate check.
    ''' </summary>
    Public Function Add(ByVal Item As IAggregrateExpression) As Integer
        If List.Contains(Item) = False Then
            Return List.Add(Item)
        Else
            Return List.IndexOf(Item)
        End If
    End Function
    Public Function Add(ByVal Item As IResultColumn) As Integer Implements IResultColumns.Add
        If List.Contains(Item) = False Then
            Return List.Add(Item)
        Else
            Return List.IndexOf(Item)
        End If
    End Function
    ''' <summary>
    ''' Removes the first result column with name and alis marching the parameters
    ''' </summary>
    Public Sub Remove(ByVal ColumnName As String) Implements IResultColumns.Remove
        ' Passes the name as the alias too, so only a column whose alias equals its name matches.
        ' A column "Id" aliased "Key" is not removed by Remove("Id").
        Remove(ColumnName, ColumnName)
    End Sub
    ''' <summary>
    ''' Removes first result column with name and alias matching the parameters
    ''' </summary>
    Public Sub Remove(ByVal ColumnName As String, ByVal ColumnAlias As String) Implements IResultColumns.Remove

        Dim index As Integer
        For index = 0 To Count - 1
            ' Both the name and the alias must be equal. The first match is removed, and Exit For
            ' stops the loop before the shifted indexes run past the end.
            If Me(index).Name = ColumnName AndAlso Me(index).Alias = ColumnAlias Then

                RemoveAt(index)
                Exit For
            End If


        Next index
    End Sub
    ''' <summary>
    ''' Matches on the column's Name and Alias rather than on the object itself.
    ''' </summary>
    Public Overridable Sub Remove(ByVal Item As IColumn) Implements IResultColumns.Remove
        Remove(Item.Name, Item.Alias)
    End Sub
    Public Overridable Sub Remove(ByVal Item As IResultColumn) Implements IResultColumns.Remove
        If List.Contains(Item) = True Then
            List.Remove(Item)
        End If
    End Sub


    ''' <summary>
    ''' The counterpart of the aggregate Add overload; removing an absent expression does nothing.
    ''' </summary>
    Public Sub Remove(ByVal Item As IAggregrateExpression)
        If List.Contains(Item) = True Then
            List.Remove(Item)
        End If
    End Sub

    ''' <summary>
    ''' Set by SelectTable's constructors and by its rename handler. Here it is only stored.
    ''' </summary>
    Public Property TableName() As String Implements IResultColumns.TableName
        Get
            Return _TableName

        End Get

        Set(ByVal value As String)
            _TableName = value
        End Set
    End Property
    Public Property TableAlias() As String Implements IResultColumns.TableAlias
        Get
            Return _TableAlias
        End Get

        Set(ByVal value As String)
            _TableAlias = value
        End Set
    End Property

    ''' <summary>
    ''' Worked out again on each read, so it follows any alias change that SelectTable's handler
    ''' copies in.
    ''' </summary>
    Public ReadOnly Property QualifiedAliasName() As String Implements IResultColumns.QualifiedAliasName
        Get

            Return QualifiedObjectName(TableAlias)
        End Get

    End Property
    Public ReadOnly Property QualifiedTableName() As String Implements IResultColumns.QualifiedTableName
        Get
            Return QualifiedObjectName(TableName)
        End Get

    End Property
    ''' <summary>
    ''' Valid indexes run from 0 to Count - 1. Anything else throws IndexOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As IResultColumn
        Get
            If Index >= 0 AndAlso Index <= List.Count - 1 Then
                Return CType(List.Item(Index), IResultColumn)
            Else
                Throw New System.IndexOutOfRangeException
            End If
        End Get
    End Property
    ''' <summary>
    ''' Matches by lowering both sides, so "ID" finds "id", and returns the first match. A Nothing
    ''' ColumnName, or an item whose Name is Nothing, raises NullReferenceException instead of
    ''' returning Nothing.
    ''' </summary>
    Default ReadOnly Property Item(ByVal ColumnName As String) As IResultColumn
        Get
            For Each columnItem As IResultColumn In List
                If columnItem.Name.ToString.ToLower = ColumnName.ToString.ToLower Then Return columnItem
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Lowers and compares the name first and the alias second. The first column matching both is
    ''' returned, otherwise Nothing.
    ''' </summary>
    Default ReadOnly Property Item(ByVal ColumnName As String, ByVal ColumnAlias As String) As IResultColumn
        Get
            For Each columnItem As IResultColumn In List
                If columnItem.Name.ToString.ToLower = ColumnName.ToString.ToLower Then
                    If columnItem.Alias.ToString.ToLower = ColumnAlias.ToString.ToLower Then Return columnItem
                End If

            Next
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Only stored; setting it does not change which items the list holds.
    ''' </summary>
    Public Property SelectAllColumns As Boolean Implements IResultColumns.SelectAllColumns
        Set(value As Boolean)
            _SelectAllColumns = value
        End Set
        Get
            Return _SelectAllColumns
        End Get
    End Property
End Class
''' <summary>
''' A typed collection of altered objects. Unlike the column collections, Add does no duplicate
''' check and Item does no bounds check of its own.
''' </summary>
<Serializable()> _
Public Class AlteredObjects
    Inherits BaseCollection
    Implements IAlteredObjects


    ''' <summary>
    ''' Every call appends, even for an object already present, and returns the new index.
    ''' </summary>
    Public Function Add(alteredObject As IAlteredObject) As Integer Implements IAlteredObjects.Add
        Return List.Add(alteredObject)

    End Function

    ''' <summary>
    ''' An index outside the list is left to the underlying list to reject.
    ''' </summary>
    Default Public ReadOnly Property Item(index As Integer) As IAlteredObject
        Get
            Return CType(List.Item(index), IAlteredObject)

        End Get
    End Property

    Public Sub Remove(alteredObject As IAlteredObject) Implements IAlteredObjects.Remove
        List.Remove(alteredObject)
    End Sub
    ''' <summary>
    ''' Removes the first object with that Name, then stops because the removal shifts the later
    ''' indexes.
    ''' </summary>
    Public Sub Remove(Name As String) Implements IAlteredObjects.Remove
        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).Name = Name Then
                MyBase.RemoveAt(index)
                Exit For
            End If
        Next index

    End Sub
    Public Overloads Sub RemoveAt(Index As Integer) Implements IAlteredObjects.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' A typed collection of check definitions. Add always appends.
''' </summary>
<Serializable()> _
Public Class CheckDefinitions
    Inherits BaseCollection
    Implements ICheckDefinitions

    ''' <summary>
    ''' Wraps the expression text in a new CheckDefinition.
    ''' </summary>
    Public Function Add(ByVal logicalExpression As String) As Integer Implements ICheckDefinitions.Add
        Return List.Add(New CheckDefinition(logicalExpression))
    End Function

    ''' <summary>
    ''' Implements ICheckDefinitions.Add under a different name. Through the interface it is called
    ''' as Add, but on the class it is Add1.
    ''' </summary>
    Public Function Add1(ByVal checkDefinition As ICheckDefinition) As Integer Implements ICheckDefinitions.Add
        Return List.Add(checkDefinition)

    End Function

    Default Public ReadOnly Property Item(ByVal index As Integer) As ICheckDefinition
        Get
            Return DirectCast(List.Item(index), ICheckDefinition)
        End Get
    End Property

    Public Sub Remove(ByVal checkDefinition As ICheckDefinition) Implements ICheckDefinitions.Remove
        List.Remove(checkDefinition)
    End Sub

    ''' <summary>
    ''' Removes the first definition with that Name, then stops.
    ''' </summary>
    Public Sub Remove(Name As String) Implements ICheckDefinitions.Remove
        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).Name = Name Then
                MyBase.RemoveAt(index)
                Exit For
            End If
        Next index

    End Sub

    Public Overloads Sub RemoveAt(ByVal Index As Integer) Implements ICheckDefinitions.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' A typed collection of column definitions. Each overload builds a definition from a table name or
''' an ITable and appends it with no duplicate check.
''' </summary>
<Serializable()> _
Public Class ColumnDefinitions
    Inherits BaseCollection
    Implements IColumnDefinitions

    Public Function Add(TableName As String, Name As String) As Integer Implements IColumnDefinitions.Add
        Return List.Add(New ColumnDefinition(TableName, Name))
    End Function

    Public Function Add(TableName As String, Name As String, ComputedColumnExpression As String) As Integer Implements IColumnDefinitions.Add
        Return List.Add(New ColumnDefinition(TableName, Name, ComputedColumnExpression))
    End Function
    ''' <summary>
    ''' When no attributes are passed, ColumnAttributes.NULL is used.
    ''' </summary>
    Public Function Add(TableName As String, Name As String, DataType As IDataType, Optional ColumnAttributes As ColumnAttributes = ColumnAttributes.NULL) As Integer Implements IColumnDefinitions.Add
        Return List.Add(New ColumnDefinition(TableName, Name, DataType, ColumnAttributes))
    End Function

    Public Function Add(ColumnDefinition As IColumnDefinition) As Integer Implements IColumnDefinitions.Add
        Return List.Add(ColumnDefinition)
    End Function

    ''' <summary>
    ''' Add4, Add5 and Add6 implement IColumnDefinitions.Add and are reached under that name through
    ''' the interface. They take an ITable instead of a table name.
    ''' </summary>
    Public Function Add4(Table As ITable, Name As String) As Integer Implements IColumnDefinitions.Add
        Return List.Add(New ColumnDefinition(Table, Name))
    End Function

    Public Function Add5(Table As ITable, Name As String, ComputedColumnExpression As String) As Integer Implements IColumnDefinitions.Add
        Return List.Add(New ColumnDefinition(Table, Name, ComputedColumnExpression))
    End Function

    Public Function Add6(Table As ITable, Name As String, DataType As IDataType, Optional ColumnAttributes As ColumnAttributes = ColumnAttributes.NULL) As Integer Implements IColumnDefinitions.Add
        Return List.Add(New ColumnDefinition(Table, Name, DataType, ColumnAttributes))
    End Function

    Default ReadOnly Property Item(index As Integer) As IColumnDefinition
        Get
            Return DirectCast(List.Item(index), IColumnDefinition)
        End Get
    End Property


    Public Sub Remove(columnDefinition As IColumnDefinition) Implements IColumnDefinitions.Remove
        List.Remove(columnDefinition)
    End Sub

    ''' <summary>
    ''' Both the table name and the column name must be equal. The first match is removed, and the
    ''' loop then stops.
    ''' </summary>
    Public Sub Remove(TableName As String, ColumnName As String) Implements IColumnDefinitions.Remove
        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).TableName = TableName AndAlso Me(index).Name = ColumnName Then
                MyBase.RemoveAt(index)
                Exit For
            End If
        Next index

    End Sub
    Public Overloads Sub RemoveAt(Index As Integer) Implements IColumnDefinitions.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' A typed collection of constraint definitions with append-only Add and name-based removal.
''' </summary>
<Serializable()> _
Public Class ConstraintDefinitions
    Inherits BaseCollection
    Implements IConstraintDefinitions


    Public Function Add(ConstraintDefinition As IConstraintDefinition) As Integer Implements IConstraintDefinitions.Add
        Return List.Add(ConstraintDefinition)
    End Function

    Default Public ReadOnly Property Item(index As Integer) As IConstraintDefinition
        Get
            Return CType(List.Item(index), IConstraintDefinition)

        End Get
    End Property

    Public Sub Remove(ConstraintDefinition As IConstraintDefinition) Implements IConstraintDefinitions.Remove
        List.Remove(ConstraintDefinition)
    End Sub

    ''' <summary>
    ''' Removes the first constraint with that Name, then stops.
    ''' </summary>
    Public Sub Remove(Name As String) Implements IConstraintDefinitions.Remove
        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).Name = Name Then
                MyBase.RemoveAt(index)
                Exit For
            End If
        Next index

    End Sub
    Public Overloads Sub RemoveAt(Index As Integer) Implements IConstraintDefinitions.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' A typed collection of existing columns. The sort order is ascending unless one is given, and Add
''' always appends.
''' </summary>
<Serializable()> _
Public Class ExistingColumns
    Inherits BaseCollection
    Implements IExistingColumns

    ''' <summary>
    ''' The only overload that takes a table alias along with the table name.
    ''' </summary>
    Public Function Add(TableName As String, TableAlias As String, Name As String, [Alias] As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer Implements IExistingColumns.Add
        Return List.Add(New ExistingColumn(TableName, TableAlias, Name, [Alias], ColumnSortOrder))
    End Function

    Public Function Add(TableName As String, Name As String, [Alias] As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer Implements IExistingColumns.Add
        Return List.Add(New ExistingColumn(TableName, Name, [Alias], ColumnSortOrder))
    End Function

    Public Function Add(TableName As String, Name As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer Implements IExistingColumns.Add
        Return List.Add(New ExistingColumn(TableName, Name, ColumnSortOrder))
    End Function
    Public Function Add(existingColumn As IExistingColumn) As Integer Implements IExistingColumns.Add
        Return List.Add(existingColumn)
    End Function
    ''' <summary>
    ''' Add4 and Add5 implement IExistingColumns.Add under other names and take an ITable instead of
    ''' a table name.
    ''' </summary>
    Public Function Add4(Table As ITable, Name As String, [Alias] As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer Implements IExistingColumns.Add
        Return List.Add(New ExistingColumn(Table, Name, [Alias], ColumnSortOrder))
    End Function

    Public Function Add5(Table As ITable, Name As String, Optional ColumnSortOrder As ColumnSortOrder = ColumnSortOrder.ASC) As Integer Implements IExistingColumns.Add
        Return List.Add(New ExistingColumn(Table, Name, ColumnSortOrder))
    End Function
    Default ReadOnly Property Item(index As Integer) As IExistingColumn
        Get
            Return CType(List.Item(index), IExistingColumn)

        End Get
    End Property

    Public Sub Remove(existingColumn As IExistingColumn) Implements IExistingColumns.Remove
        List.Remove(existingColumn)
    End Sub

    ''' <summary>
    ''' Matches on table name and column name; aliases are not compared. The first match is removed.
    ''' </summary>
    Public Sub Remove(TableName As String, ColumnName As String) Implements IExistingColumns.Remove
        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).TableName = TableName AndAlso Me(index).Name = ColumnName Then
                MyBase.RemoveAt(index)
                Exit For
            End If
        Next index

    End Sub
    Public Overloads Sub RemoveAt(Index As Integer) Implements IExistingColumns.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' A typed collection of stored procedure parameters. The direction is Input unless another is
''' given.
''' </summary>
<Serializable()> _
Public Class StoredProcedureParameterDefinitions
    Inherits BaseCollection
    Implements IStoredProcedureParameterDefinitions

    Public Function Add(ByVal storedProcedureParameterDefinition As IStoredProcedureParameterDefinition) As Integer Implements IStoredProcedureParameterDefinitions.Add
        Return List.Add(storedProcedureParameterDefinition)
    End Function
    Public Function Add(ByVal ParameterName As String, ByVal DataType As IDataType, Optional ByVal ParameterDirection As ParameterDirection = ParameterDirection.Input) As Integer Implements IStoredProcedureParameterDefinitions.Add
        Return List.Add(New StoredProcedureParameterDefinition(ParameterName, DataType, ParameterDirection))
    End Function


    Default Public ReadOnly Property Item(index As Integer) As IStoredProcedureParameterDefinition
        Get
            Return CType(List.Item(index), IStoredProcedureParameterDefinition)
        End Get
    End Property

    Public Sub Remove(storedProcedureParameterDefinition As IStoredProcedureParameterDefinition) Implements IStoredProcedureParameterDefinitions.Remove
        List.Remove(storedProcedureParameterDefinition)
    End Sub

    ''' <summary>
    ''' Removes the first parameter whose Name equals ParameterName, then stops.
    ''' </summary>
    Public Sub Remove(ParameterName As String) Implements IStoredProcedureParameterDefinitions.Remove
        Dim index As Integer
        For index = 0 To Count - 1
            If Me(index).Name = ParameterName Then
                MyBase.RemoveAt(index)
                Exit For
            End If
        Next index

    End Sub
    Public Overloads Sub RemoveAt(Index As Integer) Implements IStoredProcedureParameterDefinitions.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' A typed collection of logical expressions. Add appends with no duplicate check.
''' </summary>
<Serializable()> _
Public Class LogicalExpressions
    Inherits BaseCollection
    Implements ILogicalExpressions

    Public Function Add(LogicalExpression As ILogicalExpression) As Integer Implements ILogicalExpressions.Add
        Return List.Add(LogicalExpression)
    End Function


    ''' <summary>
    ''' Not Default, so callers write .Item(i) rather than indexing the collection directly.
    ''' </summary>
    ReadOnly Property Item(index As Integer) As ILogicalExpression
        Get
            Return CType(List.Item(index), ILogicalExpression)
        End Get
    End Property

    Public Sub Remove(LogicalExpression As ILogicalExpression) Implements ILogicalExpressions.Remove
        List.Remove(LogicalExpression)
    End Sub


    Public Sub RemoveAt(Index As Integer) Implements ILogicalExpressions.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' A typed collection of unary expressions that works the same way as LogicalExpressions.
''' </summary>
<Serializable()> _
Public Class UnaryExpressions
    Inherits BaseCollection
    Implements IUnaryExpressions

    Public Function Add(UnaryExpression As IUnaryExpression) As Integer Implements IUnaryExpressions.Add
        Return List.Add(UnaryExpression)
    End Function


    ''' <summary>
    ''' Not Default, so callers write .Item(i).
    ''' </summary>
    ReadOnly Property Item(index As Integer) As IUnaryExpression
        Get
            Return CType(List.Item(index), IUnaryExpression)
        End Get
    End Property

    Public Sub Remove(UnaryExpression As IUnaryExpression) Implements IUnaryExpressions.Remove
        List.Remove(UnaryExpression)
    End Sub


    Public Sub RemoveAt(Index As Integer) Implements IUnaryExpressions.RemoveAt
        List.RemoveAt(Index)
    End Sub
End Class
''' <summary>
''' The join conditions between the columns of two tables. Unlike the other collections here, it
''' derives straight from CollectionBase, which supplies List, Count and RemoveAt.
''' </summary>
<Serializable()> _
Public Class ColumnJoins
    Inherits System.Collections.CollectionBase
    Implements CALNENIX.SqlObjects.IColumnJoins

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The message names the upper bound. With three joins it reads "between 0 and 2", and on an
    ''' empty collection "between 0 and -1".
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As IColumnJoin Implements IColumnJoins.Item
        Get
            If Index >= 0 AndAlso Index <= List.Count - 1 Then
                Return CType(List.Item(Index), IColumnJoin)
            Else
                Throw New IndexOutOfRangeException("Index must be a value between 0 and " & (List.Count - 1).ToString)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the first join whose two column names match, ignoring case, otherwise Nothing.
    ''' </summary>
    Default ReadOnly Property Item(ByVal Table1ColumnName As String, ByVal Table2ColumnName As String) As IColumnJoin
        Get
            Dim colJoin As IColumnJoin

            For Each colJoin In List
                If String.Compare(colJoin.Table1Column.Name, Table1ColumnName, True) = 0 Then
                    If String.Compare(colJoin.Table2Column.Name, Table2ColumnName, True) = 0 Then
                        Return colJoin
                    End If
                End If
            Next
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Names are compared ignoring case, and aliases with case. A search for "ID" with alias "A"
    ''' finds a join on "id" with alias "A", but not one with alias "a".
    ''' </summary>
    Default ReadOnly Property Item(ByVal Table1ColumnName As String, ByVal Table1ColumnAlias As String, ByVal Table2ColumnName As String, ByVal Table2ColumnAlias As String) As IColumnJoin
        Get
            Dim colJoin As IColumnJoin

            For Each colJoin In List
                If String.Compare(colJoin.Table1Column.Name, Table1ColumnName, True) = 0 AndAlso String.Compare(colJoin.Table1Column.Alias, Table1ColumnAlias, False) = 0 Then
                    If String.Compare(colJoin.Table2Column.Name, Table2ColumnName, True) = 0 AndAlso String.Compare(colJoin.Table2Column.Alias, Table2ColumnAlias, False) = 0 Then
                        Return colJoin
                    End If
                End If
            Next
            Return Nothing
        End Get

    End Property

    ''' <summary>
    ''' All the Add overloads end here. A join already in the list, as judged by its Equals, is not
    ''' added again, and its index is returned.
    ''' </summary>
    Public Function Add(ByVal Item As IColumnJoin) As Integer Implements IColumnJoins.Add
        If List.Contains(Item) = False Then
            Return List.Add(Item)
        Else

            Return List.IndexOf(Item)

        End If
    End Function
    ''' <summary>
    ''' These overloads only build a ColumnJoin from their arguments and hand it to
    ''' Add(IColumnJoin).
    ''' </summary>
    Public Function Add(ByVal Table1ColumnName As String, ByVal Table2ColumnName As String) As Integer Implements IColumnJoins.Add
        Return Add(New ColumnJoin(Table1ColumnName, Table2ColumnName))
    End Function
    Public Function Add(ByVal Table1ColumnName As String, ByVal Table2ColumnName As String, ByVal QueryOperator As QueryOperatorType) As Integer Implements IColumnJoins.Add
        Return Add(New ColumnJoin(Table1ColumnName, Table2ColumnName, QueryOperator))
    End Function
    Public Function Add(ByVal Table1ColumnName As String, ByVal Table1ColumnAlias As String, ByVal Table2ColumnName As String, ByVal Table2ColumnAlias As String) As Integer Implements IColumnJoins.Add
        Return Add(New ColumnJoin(Table1ColumnName, Table1ColumnAlias, Table2ColumnName, Table2ColumnAlias))
    End Function
    Public Function Add(ByVal Table1ColumnName As String, ByVal Table1ColumnAlias As String, ByVal Table2ColumnName As String, ByVal Table2ColumnAlias As String, ByVal QueryOperator As QueryOperatorType) As Integer Implements IColumnJoins.Add
        Return Add(New ColumnJoin(Table1ColumnName, Table1ColumnAlias, Table2ColumnName, Table2ColumnAlias, QueryOperator))
    End Function
    ''' <summary>
    ''' Matches on Table1Column.Name and Table2Column.Name only; aliases and the query operator are
    ''' not compared. The first match is removed, and Exit For stops the loop before the shifted
    ''' indexes run past the end.
    ''' </summary>
    Public Sub Remove(ByVal Item As IColumnJoin) Implements IColumnJoins.Remove

        Dim i As Integer
        For i = 0 To Count - 1
            If Me(i).Table1Column.Name = Item.Table1Column.Name AndAlso Me(i).Table2Column.Name = Item.Table2Column.Name Then

                RemoveAt(i)
                Exit For
            End If


        Next i
    End Sub
    Public Sub Remove(ByVal Table1ColumnName As String, ByVal Table2ColumnName As String) Implements IColumnJoins.Remove
        ' The ColumnJoin built here only carries the two names into Remove(IColumnJoin) and is
        ' never added to the list.
        Remove(New ColumnJoin(Table1ColumnName, Table2ColumnName))
    End Sub
    Public Sub Remove(ByVal Table1ColumnName As String, ByVal Table2ColumnName As String, ByVal QueryOperator As QueryOperatorType) Implements IColumnJoins.Remove
        Remove(New ColumnJoin(Table1ColumnName, Table2ColumnName, QueryOperator))
    End Sub
    ''' <summary>
    ''' The aliases and operator passed to this overload and the ones below do not narrow which join
    ''' is removed, because Remove(IColumnJoin) compares names only.
    ''' </summary>
    Public Sub Remove(ByVal Table1ColumnName As String, ByVal Table1ColumnAlias As String, ByVal Table2ColumnName As String, ByVal Table2ColumnAlias As String) Implements IColumnJoins.Remove
        Remove(New ColumnJoin(Table1ColumnName, Table1ColumnAlias, Table2ColumnName, Table2ColumnAlias))
    End Sub
    Public Sub Remove(ByVal Table1ColumnName As String, ByVal Table1ColumnAlias As String, ByVal Table2ColumnName As String, ByVal Table2ColumnAlias As String, ByVal QueryOperator As QueryOperatorType) Implements IColumnJoins.Remove

        Remove(New ColumnJoin(Table1ColumnName, Table1ColumnAlias, Table2ColumnName, Table2ColumnAlias, QueryOperator))
    End Sub
End Class
End Namespace
