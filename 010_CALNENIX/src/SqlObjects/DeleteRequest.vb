' Builds a DELETE statement for one table, reusing the select request's FROM and WHERE clause
' builders, and blocks the select-only ordering, grouping and DISTINCT features by throwing. The
' public constructor chains to the protected one, so IndentLevel is already 1 before Name is set;
' BuildSQL then joins the pieces in statement order.
Imports System.Text
Imports System.ComponentModel

Namespace SqlObjects

    <Serializable()>
    Public Class DeleteRequest
        Inherits SelectRequest
        Implements IDeleteRequest

        Protected Sub New()
            MyBase.New()
            IndentLevel = 1
        End Sub
        Public Sub New(TableName As String)
            Me.New
            Name = TableName
        End Sub

        ''' <summary>
        ''' The text is assembled as Delete, the qualified table name and a line break, followed by
        ''' the FROM and WHERE clause builders' output; whatever BuildWhereClause returns decides
        ''' which rows the statement touches.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String

            Dim sql As New StringBuilder

            With sql
                .Append("Delete ")
                .Append(InsertTabs(0))
                .Append(QualifiedName)
                .Append(Environment.NewLine)
                .Append(BuildFromClause)
                .Append(BuildWhereClause)
            End With

            Return sql.ToString

        End Function

        ''' <summary>
        ''' Reading this property always throws ApplicationException, and the attributes hide it
        ''' from property grids and IntelliSense.
        ''' </summary>
        <Browsable(False), EditorBrowsable(EditorBrowsableState.Never)>
        Public Overrides ReadOnly Property OrderByColumns As IOrderByColumns _
            Implements IDeleteRequest.OrderByColumns
            Get
                Throw New ApplicationException("Order By Columns are only valid on select requests")
            End Get
        End Property

        <Browsable(False), EditorBrowsable(EditorBrowsableState.Never)>
        Public Overrides ReadOnly Property GroupByColumns As IGroupByColumns _
            Implements IDeleteRequest.GroupByColumns
            Get
                Throw New ApplicationException("Group By Columns are only valid on select requests")
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw, so even assigning False to Distinct fails.
        ''' </summary>
        <Browsable(False), EditorBrowsable(EditorBrowsableState.Never)>
        Public Overrides Property Distinct As Boolean _
            Implements IDeleteRequest.Distinct
            Get
                Throw New ApplicationException("Distinct is only valid on select requests")
            End Get
            Set(value As Boolean)
                Throw New ApplicationException("Distinct is only valid on select requests")
            End Set
        End Property

    End Class

End Namespace
