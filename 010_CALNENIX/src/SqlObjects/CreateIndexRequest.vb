' Produces the text of a CREATE INDEX statement from an index descriptor, a set of attribute
' flags, an ordered column list and an optional fill factor. The constructors either take an
' existing index descriptor or build one from an index name plus a table name or table; the
' attributes default to NONE. BuildSQL reads only these properties and emits three lines: the
' CREATE header, the ON clause with its columns, and the WITH options. Around the last two lines
' it raises the inherited IndentLevel, then lowers it before returning. Callers fill Columns and
' set FillFactor before the SQL is built.
Imports System.Text

Namespace SqlObjects

    ''' <summary>
    ''' Builds CREATE INDEX for Index on its table. Columns starts empty, and FillFactor -1 means
    ''' the option is left out.
    ''' </summary>
    <Serializable>
    Public Class CreateIndexRequest
        Inherits BaseRequest
        Implements ICreateIndexRequest, IDDLRequest

        ''' <summary>
        ''' Created with the object and exposed read-only, so callers add columns to this collection
        ''' rather than replacing it.
        ''' </summary>
        Private _val_Columns As IExistingColumns = New ExistingColumns
        Private _val_Index As IIndex
        Private _val_IndexAttributes As IndexAttributes
        Private _val_FillFactor As Integer = -1

        ''' <summary>
        ''' Leaves Index unset; it must be assigned before BuildSQL runs, which reads Index.Name and
        ''' Index.Table.Name.
        ''' </summary>
        Protected Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Keeps the supplied descriptor as given, with no copy.
        ''' </summary>
        Public Sub New(Name As String, Index As IIndex, Optional IndexAttributes As IndexAttributes = CALNENIX.SqlObjects.IndexAttributes.NONE)
            MyBase.New(Name)
            Me.Index = Index
            Me.IndexAttributes = IndexAttributes
        End Sub

        ''' <summary>
        ''' Builds a new Index from the two names.
        ''' </summary>
        Public Sub New(Name As String, IndexName As String, TableName As String, Optional IndexAttributes As IndexAttributes = CALNENIX.SqlObjects.IndexAttributes.NONE)
            MyBase.New(Name)
            Me.Index = New Index(IndexName, TableName)
            Me.IndexAttributes = IndexAttributes
        End Sub

        Public Sub New(Name As String, IndexName As String, Table As Table, Optional IndexAttributes As IndexAttributes = CALNENIX.SqlObjects.IndexAttributes.NONE)
            MyBase.New(Name)
            Me.Index = New Index(IndexName, Table)
            Me.IndexAttributes = IndexAttributes
        End Sub


        ''' <summary>
        ''' Example: UNIQUE, NONCLUSTERED and PAD_INDEX, column Id ascending, FillFactor 70, index
        ''' IX on table T. The lines are "CREATE UNIQUE NONCLUSTERED INDEX IX", then "ON T ( Id ASC
        ''' ) ", then "WITH PAD_INDEX, FILLFACTOR = 70".
        ''' </summary>
        Protected Overrides Function BuildSQL() As String

            Dim sql As New StringBuilder

            sql.Append("CREATE")

            ' Each flag is masked out separately, so several can be combined, and the order of
            ' these tests fixes keyword order: UNIQUE with CLUSTERED gives "CREATE UNIQUE
            ' CLUSTERED INDEX".
            If (Me.IndexAttributes And IndexAttributes.UNIQUE) = IndexAttributes.UNIQUE Then

                sql.Append(" UNIQUE")
            End If

            If (Me.IndexAttributes And IndexAttributes.CLUSTERED) = IndexAttributes.CLUSTERED Then

                sql.Append(" CLUSTERED")
            End If

            If (Me.IndexAttributes And IndexAttributes.NONCLUSTERED) = IndexAttributes.NONCLUSTERED Then

                sql.Append(" NONCLUSTERED")
            End If

            sql.Append(" INDEX ")
            sql.Append(Me.Index.Name)
            sql.Append(System.Environment.NewLine)

            ' The higher level applies to both the ON line and the WITH line.
            Me.IndentLevel += 1

            sql.Append(InsertTabs(0))

            sql.Append("ON ")
            sql.Append(Me.Index.Table.Name)

            ' With no columns, the ON line ends at the table name and has no parentheses.
            If Me.Columns.Count > 0 Then

                sql.Append(" ( ")
                Dim firstColumn = True

                For Each column As IExistingColumn In Me.Columns

                    ' Columns A ascending and B descending give "( A ASC, B DESC ) ", in the order
                    ' the collection enumerates them.
                    If Not firstColumn Then sql.Append(", ")
                    firstColumn = False

                    sql.Append(column.Name)

                    ' Any sort order other than ASC is written as DESC.
                    If column.ColumnSortOrder = ColumnSortOrder.ASC Then
                        sql.Append(" ASC")
                    Else
                        sql.Append(" DESC")
                    End If
                Next

                sql.Append(" ) ")
            End If


            ' This line break is written even when no option follows.
            sql.Append(System.Environment.NewLine)
            sql.Append(InsertTabs(0))
            ' The first option present opens with "WITH " and each later one with ", ". When no
            ' option is set, the last line holds only indentation.
            Dim firstOne As Boolean = True


            ' Options are always written in this fixed order: PAD_INDEX, FILLFACTOR,
            ' IGNORE_DUP_KEY, DROP_EXISTING, STATISTICS_NORECOMPUTE, SORT_IN_TEMPDB. The order
            ' does not depend on how the flags were combined.
            If (Me.IndexAttributes And IndexAttributes.PAD_INDEX) = IndexAttributes.PAD_INDEX Then
                ' IIf returns Object, so Append receives the chosen string as an Object and writes
                ' its text.
                sql.Append(IIf(firstOne, "WITH ", ", "))
                firstOne = False
                sql.Append("PAD_INDEX")
            End If

            ' -1 leaves FILLFACTOR out; any value of 0 or more is written.
            If Me.FillFactor >= 0 Then

                sql.Append(IIf(firstOne, "WITH ", ", "))
                firstOne = False

                sql.Append("FILLFACTOR = ")
                ' Append(Integer) writes the decimal digits, e.g. 70 becomes "FILLFACTOR = 70".
                sql.Append(Me.FillFactor)

            End If

            If (Me.IndexAttributes And IndexAttributes.IGNORE_DUP_KEY) = IndexAttributes.IGNORE_DUP_KEY Then

                sql.Append(IIf(firstOne, "WITH ", ", "))
                firstOne = False
                sql.Append("IGNORE_DUP_KEY")
            End If

            If (Me.IndexAttributes And IndexAttributes.DROP_EXISTING) = IndexAttributes.DROP_EXISTING Then

                sql.Append(IIf(firstOne, "WITH ", ", "))
                firstOne = False
                sql.Append("DROP_EXISTING")
            End If

            If (Me.IndexAttributes And IndexAttributes.STATISTICS_NORECOMPUTE) = IndexAttributes.STATISTICS_NORECOMPUTE Then

                sql.Append(IIf(firstOne, "WITH ", ", "))
                firstOne = False
                sql.Append("STATISTICS_NORECOMPUTE")
            End If

            If (Me.IndexAttributes And IndexAttributes.SORT_IN_TEMPDB) = IndexAttributes.SORT_IN_TEMPDB Then

                sql.Append(IIf(firstOne, "WITH ", ", "))
                firstOne = False
                sql.Append("SORT_IN_TEMPDB")
            End If

            ' Restoring the level keeps repeated builds from adding indentation each time.
            Me.IndentLevel -= 1

            Return sql.ToString

        End Function

        Public ReadOnly Property Columns As IExistingColumns Implements ICreateIndexRequest.Columns
            Get
                Return Me._val_Columns
            End Get
        End Property

        Public Property Index As IIndex Implements ICreateIndexRequest.Index
            Get
                Return Me._val_Index
            End Get
            Set(value As IIndex)
                Me._val_Index = value
            End Set
        End Property

        Public Property IndexAttributes As IndexAttributes Implements ICreateIndexRequest.IndexAttributes
            Get
                Return Me._val_IndexAttributes
            End Get
            Set(value As IndexAttributes)
                Me._val_IndexAttributes = value
            End Set
        End Property

        ''' <summary>
        ''' The setter checks no range. Because BuildSQL tests for 0 or more, any negative value,
        ''' such as -5, leaves FILLFACTOR out just as -1 does.
        ''' </summary>
        Public Property FillFactor As Integer Implements ICreateIndexRequest.FillFactor
            Get
                Return Me._val_FillFactor
            End Get
            Set(value As Integer)
                Me._val_FillFactor = value
            End Set
        End Property

    End Class

End Namespace
