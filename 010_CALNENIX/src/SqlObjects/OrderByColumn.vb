Namespace SqlObjects
    ''' <summary>
    ''' This class could be replaced with a column decorator.  Or could it be replaced by the Column?
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()>
    Public Class OrderByColumn
        Inherits Column
        Implements IOrderByColumn

        ''' <summary>
        ''' Separate from the Column base's private table; OrderByStatement reads this one.
        ''' </summary>
        Private _Table As ITable
        Private _SortAscending As Boolean

        Public Sub New(ByVal TableName As String, ByVal ColumnName As String, ByVal SortAscending As Boolean)
            MyBase.New(TableName, ColumnName)
            _Table = New Table(TableName)
            _SortAscending = SortAscending
        End Sub
        Public Sub New(ByVal Table As ITable, ByVal ColumnName As String, ByVal SortAscending As Boolean)
            MyBase.New(Table, ColumnName)
            _Table = Table
            _SortAscending = SortAscending
        End Sub


        ''' <summary>
        ''' Rebuilt on each read from the current direction: alias o, column Id and SortAscending
        ''' True give o.Id, a tab, then ASC, while False gives DESC. Names are not bracketed.
        ''' </summary>
        Public ReadOnly Property OrderByStatement As String Implements IOrderByColumn.OrderByStatement
            Get
                If _SortAscending Then
                    Return _Table.Alias + "." + Me.Name + vbTab + "ASC"
                Else
                    Return _Table.Alias + "." + Me.Name + vbTab + "DESC"
                End If
            End Get
        End Property

        Public Property SortAscending As Boolean Implements IOrderByColumn.SortAscending
            Get
                Return _SortAscending
            End Get
            Set(ByVal value As Boolean)
                _SortAscending = value
            End Set
        End Property
    End Class
End Namespace
