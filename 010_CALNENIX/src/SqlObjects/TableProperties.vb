' Holds the data for joins and HAVING clauses: ColumnJoin pairs two columns with a comparison
' operator, TableJoin pairs two tables with a join type and a collection of ColumnJoins, and
' Having keeps raw clause text. No method here produces SQL, and the objects only carry values.
' Each class's constructors chain back to a parameterless one that fills defaults first, so every
' field has a value before the more specific arguments are applied.
Option Strict On
Option Explicit On

Imports System

Namespace SqlObjects
#Region " TableJoin, ColumnJoin, Having "

    ''' <summary>
    ''' Represents the properties and methods of an ColumnJoin object that is used in a TableJoin object.
    ''' </summary>
    <Serializable()> _
    Public Class ColumnJoin
        Inherits BaseSQLObject
        Implements IColumnJoin

#Region " Private Data Members "

        ''' <summary>
        ''' Defaults to Equals, set in the protected constructor that every other constructor runs
        ''' first.
        ''' </summary>
        Private _QueryOperator As QueryOperatorType
        Private _Table1Column As IColumn
        Private _Table2Column As IColumn

#End Region

#Region " Constructor Methods "

        Protected Sub New()
            ' Placeholder columns with empty table and column names, so the name-based
            ' constructors can set properties on them without creating new objects.
            _Table1Column = New Column("", "")
            _Table2Column = New Column("", "")
            _QueryOperator = QueryOperatorType.Equals
        End Sub

        Public Sub New(ByVal Table1ColumnName As String, ByVal Table2ColumnName As String)
            Me.New()
            _Table1Column.Name = Table1ColumnName
            ' Each alias starts equal to its column name, and the constructor that takes aliases
            ' overwrites it afterwards.
            _Table1Column.Alias = Table1ColumnName
            _Table2Column.Name = Table2ColumnName
            _Table2Column.Alias = Table2ColumnName
        End Sub

        Public Sub New(ByVal Table1ColumnName As String, ByVal Table2ColumnName As String, ByVal QueryOperator As QueryOperatorType)
            Me.New(Table1ColumnName, Table2ColumnName)
            _QueryOperator = QueryOperator
        End Sub

        ''' <summary>
        ''' Runs the two-name constructor first and then replaces the default aliases. For example,
        ''' ("Id", "a", "CustId", "b") leaves the names Id and CustId with the aliases a and b.
        ''' </summary>
        Public Sub New(ByVal Table1ColumnName As String, ByVal Table1ColumnAlias As String, ByVal Table2ColumnName As String, ByVal Table2ColumnAlias As String)
            Me.New(Table1ColumnName, Table2ColumnName)
            _Table1Column.Alias = Table1ColumnAlias
            _Table2Column.Alias = Table2ColumnAlias
        End Sub

        Public Sub New(ByVal Table1ColumnName As String, ByVal Table1ColumnAlias As String, ByVal Table2ColumnName As String, ByVal Table2ColumnAlias As String, ByVal QueryOperator As QueryOperatorType)
            Me.New(Table1ColumnName, Table1ColumnAlias, Table2ColumnName, Table2ColumnAlias)
            _QueryOperator = QueryOperator
        End Sub

        ''' <summary>
        ''' The given columns replace the placeholders made by the protected constructor; the
        ''' default Equals operator stays unless another constructor sets it.
        ''' </summary>
        Public Sub New(ByVal Table1Column As IColumn, ByVal Table2Column As IColumn)
            Me.New()
            _Table1Column = Table1Column
            _Table2Column = Table2Column
        End Sub

        Public Sub New(ByVal Table1Column As IColumn, ByVal Table2Column As IColumn, ByVal QueryOperator As QueryOperatorType)
            Me.New(Table1Column, Table2Column)
            _QueryOperator = QueryOperator
        End Sub


#End Region

#Region " Public Properties "

        Public Property QueryOperator() As QueryOperatorType Implements IColumnJoin.QueryOperator
            Get
                Return _QueryOperator
            End Get
            Set(ByVal Value As QueryOperatorType)
                _QueryOperator = Value
            End Set
        End Property

        Public Property Table1Column() As IColumn Implements IColumnJoin.Table1Column
            Get
                Return _Table1Column
            End Get
            Set(ByVal Value As IColumn)
                _Table1Column = Value
            End Set
        End Property

        Public Property Table2Column() As IColumn Implements IColumnJoin.Table2Column
            Get
                Return _Table2Column
            End Get
            Set(ByVal Value As IColumn)
                _Table2Column = Value
            End Set
        End Property


#End Region

    End Class


    ''' <summary>
    ''' Represents the properties and methods of a TableJoin object.
    ''' </summary>
    ''' <remarks>
    ''' A TableJoin object checks Table1 to see if it has a matching column/row with Table2.  TableJoin objects are commonly 
    ''' used when processing a Select DDL request or a From clause with multiple tables.
    ''' 
    ''' A JoinType can be passed in the constructor.  Here is an example of a LeftOuter join from TableA to TableB.
    ''' 
    '''    Dim JoinName As String = "Left TableA to TableB"
    '''    Dim Table1Name As String = "TableA"
    '''    Dim Table2Name As String = "TableB"
    '''    Dim TableJoinType As JoinType = JoinType.LeftOuter
    '''    Dim TableJoin As New TableJoin(JoinName, Table1Name, Table2Name, TableJoinType)
    '''    
    '''    Dim ColumnJoin1 As New ColumnJoin("Join Column Name", "Join Column Name")
    '''    TableJoin.ColumnJoins.Add(ColumnJoin1)
    ''' 
    ''' </remarks>
    <Serializable()> _
    Public Class TableJoin
        Inherits BaseSQLObject
        Implements ITableJoin

#Region " Private Data Members "

        Private _JoinName As String
        Private _Table1 As ITable
        Private _Table2 As ITable
        Private _TableJoinType As JoinType
        Private _ColumnJoins As IColumnJoins

#End Region

#Region " Constructor Methods "

        Protected Sub New()
            ' Placeholder tables, so the name-based constructors can rename them instead of
            ' creating tables.
            _Table1 = New Table("Join Table 1")
            _Table2 = New Table("Join Table 2")
            ' With the placeholders this gives "Join Table 1Join Table 2"; every public
            ' constructor then overwrites it through the JoinName constructor.
            _JoinName = _Table1.Name + _Table2.Name
            ' Normal is the join type unless a constructor that takes a join type overrides it.
            _TableJoinType = JoinType.Normal
            ' Created here so ColumnJoins is not Nothing after any constructor and callers can add
            ' to it at once.
            _ColumnJoins = New ColumnJoins()
        End Sub

        Protected Sub New(ByVal JoinName As String)
            Me.New()
            _JoinName = JoinName
        End Sub

        Public Sub New(ByVal JoinName As String, ByVal Table1TableName As String, ByVal Table2TableName As String)
            Me.New(JoinName)
            ' Each table alias starts equal to its name; the five- and six-argument constructors
            ' replace the aliases afterwards.
            _Table1.Name = Table1TableName
            _Table1.Alias = Table1TableName
            _Table2.Name = Table2TableName
            _Table2.Alias = Table2TableName
        End Sub

        Public Sub New(ByVal JoinName As String, ByVal Table1TableName As String, ByVal Table2TableName As String, ByVal TableJoinType As JoinType)
            Me.New(JoinName)
            _Table1.Name = Table1TableName
            _Table1.Alias = Table1TableName
            _Table2.Name = Table2TableName
            _Table2.Alias = Table2TableName
            _TableJoinType = TableJoinType
        End Sub


        Public Sub New(ByVal JoinName As String, ByVal Table1TableName As String, ByVal Table1AliasName As String, ByVal Table2TableName As String, ByVal Table2AliasName As String)
            Me.New(JoinName, Table1TableName, Table2TableName)
            _Table1.Alias = Table1AliasName
            _Table2.Alias = Table2AliasName
        End Sub

        Public Sub New(ByVal JoinName As String, ByVal Table1TableName As String, ByVal Table1AliasName As String, ByVal Table2TableName As String, ByVal Table2AliasName As String, ByVal TableJoinType As JoinType)
            Me.New(JoinName, Table1TableName, Table2TableName)
            _Table1.Alias = Table1AliasName
            _Table2.Alias = Table2AliasName
            _TableJoinType = TableJoinType
        End Sub

        ''' <summary>
        ''' The supplied tables replace the placeholders, and the join type stays Normal.
        ''' </summary>
        Public Sub New(ByVal JoinName As String, ByVal Table1 As ITable, ByVal Table2 As ITable)
            Me.New(JoinName)
            _Table1 = Table1
            _Table2 = Table2
        End Sub

        Public Sub New(ByVal JoinName As String, ByVal Table1 As ITable, ByVal Table2 As ITable, ByVal TableJoinType As JoinType)
            Me.New(JoinName)
            _Table1 = Table1
            _Table2 = Table2
            _TableJoinType = TableJoinType
        End Sub

#End Region

#Region " Public Properties "

        Public Property JoinName() As String Implements ITableJoin.JoinName
            Get
                Return _JoinName
            End Get
            Set(ByVal Value As String)
                _JoinName = Value
            End Set
        End Property

        Public Property Table1() As ITable Implements ITableJoin.Table1
            Get
                Return _Table1
            End Get
            Set(ByVal Value As ITable)
                _Table1 = Value
            End Set
        End Property

        Public Property Table2() As ITable Implements ITableJoin.Table2
            Get
                Return _Table2
            End Get
            Set(ByVal Value As ITable)
                _Table2 = Value
            End Set
        End Property

        Public Property ColumnJoins() As IColumnJoins Implements ITableJoin.ColumnJoins
            Get
                Return _ColumnJoins
            End Get
            Set(ByVal Value As IColumnJoins)
                ' The whole collection can be replaced, including with Nothing, which undoes the
                ' guarantee set in the constructor.
                _ColumnJoins = Value
            End Set
        End Property

        Public Property TableJoinType() As JoinType Implements ITableJoin.TableJoinType
            Get
                Return _TableJoinType
            End Get
            Set(ByVal Value As JoinType)
                _TableJoinType = Value
            End Set
        End Property

#End Region

    End Class


    ''' <summary>
    ''' Represents a having clause to a query.
    ''' </summary>
    <Serializable()> _
    Public Class Having
        Inherits BaseSQLObject
        Implements IHaving

#Region " Private Data Members "

        Private _HavingClause As String

#End Region

#Region " Constructor Methods "

        Public Sub New()
            ' Starts as an empty string rather than Nothing, so readers of HavingClause get text
            ' even when no clause was given.
            _HavingClause = ""
        End Sub

        Public Sub New(ByVal HavingClause As String)
            Me.New()
            _HavingClause = HavingClause
        End Sub

#End Region

#Region " Public Properties "

        Public Property HavingClause() As String Implements IHaving.HavingClause
            Get
                Return _HavingClause
            End Get
            Set(ByVal Value As String)
                _HavingClause = Value
            End Set
        End Property

#End Region

    End Class
#End Region

End Namespace
