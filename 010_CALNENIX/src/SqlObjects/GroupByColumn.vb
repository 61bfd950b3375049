Namespace SqlObjects
    <Serializable()>
    Public Class GroupByColumn
        Inherits Column
        Implements IGroupByColumn
        Private _Table As ITable
        Private _HavingClause As IHaving

#Region "  Class Methods"

        ''' <summary>
        ''' The base Column receives the table alias as its table name, while this class builds its
        ''' own Table from the name and alias; GroupByStatement reads only the latter.
        ''' </summary>
        Public Sub New(ByVal TableName As String, ByVal TableAlias As String, ByVal ColumnName As String)
            MyBase.New(TableAlias, ColumnName)
            _Table = New Table(TableName, TableAlias)
            _HavingClause = New Having
        End Sub

        Public Sub New(ByVal Table As ITable, ByVal ColumnName As String)
            MyClass.New(Table.Name, Table.Alias, ColumnName)
            Me.Alias = ColumnName
            _Table = Table
        End Sub


#End Region 'Class Methods

#Region "  IGroupByColumn Implementation"

        Public ReadOnly Property HavingClause As IHaving Implements IGroupByColumn.HavingClause
            Get
                Return _HavingClause
            End Get
        End Property
#End Region

        Public ReadOnly Property GroupByStatement As String Implements IGroupByColumn.GroupByStatement
            Get
                ' Names are not bracketed: table alias o and column CustomerId give o.CustomerId.
                ' The single-element Concat returns that one string.
                Return String.Concat(New String() {_Table.Alias + "." + Me.Name})
            End Get
        End Property

    End Class 'GroupByColumn

End Namespace
