' Names an index together with the table it belongs to; DropIndexRequest reads both to write its
' Table.Index form.
Namespace SqlObjects
''' <summary>
''' An Object representation of an Index
''' </summary>
<Serializable()> _
Public Class Index
    Inherits BaseSQLObject
    Implements IIndex


#Region "Constructors"

    Protected Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' The string overload wraps the table name in a new Table, while the other overload keeps the
    ''' Table reference it is given.
    ''' </summary>
    Public Sub New(ByVal IndexName As String, ByVal TableName As String)
        Me.Name = IndexName
        Me.Table = New Table(TableName)
    End Sub

    Public Sub New(ByVal IndexName As String, ByVal Table As Table)
        Me.Name = IndexName
        Me.Table = Table
    End Sub

#End Region

#Region "Implementation"

    Private _val_Table As ITable

    ''' <summary>
    ''' The Table Reference
    ''' </summary>
    Public Property Table() As ITable Implements IIndex.Table
        Get
            Return _val_Table
        End Get
        Set(ByVal value As ITable)
            _val_Table = value
        End Set
    End Property
#End Region

End Class
End Namespace
