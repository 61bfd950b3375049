Namespace SqlObjects
''' <summary>
''' Defines an existing column in a table
''' </summary>
<Serializable()> _
Public Class ExistingColumn
    Inherits Column
    Implements IExistingColumn

    ''' <summary>
    ''' Defaults to ASC, the same value every constructor uses when no sort order is passed.
    ''' </summary>
    Private _val_ColumnSortOrder As ColumnSortOrder = CALNENIX.SqlObjects.ColumnSortOrder.ASC

#Region "Constructors"

    ''' <summary>
    ''' Protected, so outside code must name at least a table and a column.
    ''' </summary>
    Protected Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Builds a new Existing column
    ''' </summary>
    ''' <param name="TableName">The name of the table the column is defined on</param>
    ''' <param name="Name">The Name of the column</param>
    Public Sub New(ByVal TableName As String, ByVal Name As String, Optional ByVal ColumnSortOrder As ColumnSortOrder = CALNENIX.SqlObjects.ColumnSortOrder.ASC)
        ' The table and column names go to Column; only the sort order is kept here.
        MyBase.New(TableName, Name)
        Me.ColumnSortOrder = ColumnSortOrder
    End Sub

    ''' <summary>
    ''' Builds a new Existing column
    ''' </summary>
    ''' <param name="TableName">The name of the table the column is defined on</param>
    ''' <param name="Name">The Name of the column</param>
    ''' <param name="Alias">The Column Name Alias</param>
    Public Sub New(ByVal TableName As String, ByVal Name As String, ByVal [Alias] As String, Optional ByVal ColumnSortOrder As ColumnSortOrder = CALNENIX.SqlObjects.ColumnSortOrder.ASC)
        ' The alias is handed to Column unchanged.
        MyBase.New(TableName, Name, [Alias])
        Me.ColumnSortOrder = ColumnSortOrder
    End Sub

    ''' <summary>
    ''' Builds a new column
    ''' </summary>
    ''' <param name="TableName">The name of the table the column is defined on</param>
    ''' <param name="TableAlias">An Alias to be used instead of the table name if applicable</param>
    ''' <param name="Name">The Name of the column</param>
    ''' <param name="Alias">The Column Name Alias</param>
    Public Sub New(ByVal TableName As String, ByVal TableAlias As String, ByVal Name As String, ByVal [Alias] As String, Optional ByVal ColumnSortOrder As ColumnSortOrder = CALNENIX.SqlObjects.ColumnSortOrder.ASC)
        ' Both the table alias and the column alias are passed through to Column unchanged.
        MyBase.New(TableName, TableAlias, Name, [Alias])
        Me.ColumnSortOrder = ColumnSortOrder
    End Sub

    ''' <summary>
    ''' Build a new existing column
    ''' </summary>
    ''' <param name="Table">An ITable reference to the table containing the column</param>
    ''' <param name="Name">The Name of the Column</param>
    Public Sub New(ByVal Table As ITable, ByVal Name As String, Optional ByVal ColumnSortOrder As ColumnSortOrder = CALNENIX.SqlObjects.ColumnSortOrder.ASC)
        ' Overload taking a table object instead of a table name. The sort order defaults to ASC.
        MyBase.New(Table, Name)
        Me.ColumnSortOrder = ColumnSortOrder
    End Sub

    ''' <summary>
    ''' Build a new existing column
    ''' </summary>
    ''' <param name="Table">An ITable reference to the table containing the column</param>
    ''' <param name="Name">The Name of the Column</param>
    ''' <param name="Alias">The Column Name Alias</param>
    Public Sub New(ByVal Table As ITable, ByVal Name As String, ByVal [Alias] As String, Optional ByVal ColumnSortOrder As ColumnSortOrder = CALNENIX.SqlObjects.ColumnSortOrder.ASC)
        MyBase.New(Table, Name, [Alias])
        Me.ColumnSortOrder = ColumnSortOrder
    End Sub

#End Region

    ''' <summary>
    ''' Defines the sort order of the column
    ''' </summary>
    Public Property ColumnSortOrder As ColumnSortOrder Implements IExistingColumn.ColumnSortOrder
        Get
            Return _val_ColumnSortOrder
        End Get
        Set(ByVal value As ColumnSortOrder)
            _val_ColumnSortOrder = value
        End Set
    End Property

End Class
End Namespace
