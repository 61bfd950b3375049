' Builds a DROP INDEX statement for one index, qualified by the name of the table that owns it.
' Each public constructor runs the empty constructor, then sets the request name and the index.
' The index is either supplied or built from an index name plus a table name or table object.
' BuildSQL, overridden from BaseRequest, reads both names from that index.
Imports System.Text

Namespace SqlObjects
''' <summary>
''' Drops a Table Index
''' </summary>
<Serializable()> _
Public Class DropIndexRequest
    Inherits BaseRequest
    Implements IDropIndexRequest, IDDLRequest


#Region "Constructors"
    Protected Sub New()
    End Sub

    Public Sub New(ByVal Name As String, ByVal Index As IIndex)
        ' These constructors set Name through the property after calling the empty constructor,
        ' instead of passing it to the base constructor.
        Me.New()
        Me.Name = Name
        Me.Index = Index
    End Sub

    Public Sub New(ByVal Name As String, ByVal IndexName As String, ByVal TableName As String)
        Me.New()
        Me.Name = Name
        ' The table is known here only by name, held inside the new Index, and BuildSQL later
        ' reads it back through Index.Table.
        Me.Index = New Index(IndexName, TableName)
    End Sub

    Public Sub New(ByVal Name As String, ByVal IndexName As String, ByVal Table As Table)
        Me.New()
        Me.Name = Name
        Me.Index = New Index(IndexName, Table)
    End Sub

#End Region

#Region "Implementation"

    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder()

        sb.Append("DROP INDEX ")
        ' Needs Index.Table to be set: for table Orders and index IX_Date the result is "DROP
        ' INDEX Orders.IX_Date".
        sb.Append(Me.Index.Table.Name)
        sb.Append(".")
        sb.Append(Me.Index.Name)

        Return sb.ToString()
    End Function

    Private _val_Index As IIndex

    ''' <summary>
    ''' The Index to drop.
    ''' </summary>
    Public Property Index() As IIndex Implements IDropIndexRequest.Index
        Get
            Return _val_Index
        End Get
        Set(ByVal value As IIndex)
            _val_Index = value
        End Set
    End Property

#End Region

End Class
End Namespace
