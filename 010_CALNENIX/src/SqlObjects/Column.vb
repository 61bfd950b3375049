Namespace SqlObjects
    ''' <summary>
    ''' Column represents the pure relational sense of column in a table or view.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()>
    Public Class Column
        Inherits BaseSQLObject
        Implements IColumn
        Private _Table As ITable
        Private _SQL As String
        Private _DebugSQL As String

        ''' <summary>
        ''' No argument Protected Constructor for serialization and overriding
        ''' </summary>
        ''' <remarks></remarks>
        Protected Sub New()
            ' A placeholder table is created so the string-based constructors have a table whose
            ' name and alias they can set.
            MyBase.New()
            Me.Name = ""
            Me.Alias = ""
            _Table = New Table("New Table")
        End Sub

        ''' <summary>
        ''' The table alias defaults to the table name.
        ''' </summary>
        Public Sub New(ByVal TableName As String, ByVal Name As String)
            MyClass.New()
            Me.Name = Name
            _Table.Name = TableName
            _Table.Alias = TableName
        End Sub

        Public Sub New(ByVal TableName As String, ByVal Name As String, ByVal [Alias] As String)
            MyClass.New(TableName, Name)
            Me.Alias = [Alias]
        End Sub

        ''' <summary>
        ''' The base constructor first sets the alias to TableName; it is then overwritten with
        ''' TableAlias.
        ''' </summary>
        Public Sub New(ByVal TableName As String, ByVal TableAlias As String, ByVal Name As String, ByVal [Alias] As String)
            MyClass.New(TableName, Name, [Alias])
            _Table.Alias = TableAlias
        End Sub

        ''' <summary>
        ''' The given ITable is shared, not copied. Setting TableName or TableAlias on this column
        ''' changes it for every holder of that table. The placeholder from New() is discarded.
        ''' </summary>
        Public Sub New(ByVal Table As ITable, ByVal Name As String)
            MyClass.New()
            _Table = Table
            Me.Name = Name
            Me.Alias = ""
        End Sub

        Public Sub New(ByVal Table As ITable, ByVal Name As String, ByVal [Alias] As String)
            MyClass.New(Table, Name)
            Me.Alias = [Alias]
        End Sub


        ''' <summary>
        ''' Returns or sets the name of the table alias.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TableAlias As String Implements IColumn.TableAlias
            Get
                Return _Table.Alias
            End Get
            Set(ByVal value As String)
                _Table.Alias = value
            End Set
        End Property
        ''' <summary>
        ''' Returns or sets the name of the table.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TableName As String Implements IColumn.TableName
            Get
                Return _Table.Name
            End Get
            Set(ByVal value As String)
                _Table.Name = value
            End Set
        End Property
        ''' <summary>
        ''' Returns the Table Alias either embedded in [] brackets or absent [] bracket whicever was received. No error checking is done.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property QualifiedTableAlias As String Implements IColumn.QualifiedTableAlias
            Get
                Return _Table.QualifiedAlias
            End Get
        End Property
        ''' <summary>
        ''' Returns the Table Name, with or without brackets whicever was passed in.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property QualifiedTableName As String Implements IColumn.QualifiedTableName
            Get
                Return _Table.QualifiedName
            End Get
        End Property


    End Class 'Column

End Namespace
