' Holds the settings of one table constraint and renders them through GenerateSql, which
' AlterTableRequest.BuildSQL calls with addingStatement True for each added constraint. The text
' is assembled in a fixed order: an optional WITH CHECK ADD or WITH NOCHECK ADD prefix, CONSTRAINT
' and the name, the type keywords, the key column list, the fill factor, the REFERENCES part for
' foreign keys, the CHECK expression and a DEFAULT ... FOR part. ColumnDefinition.ToString reads
' the same attribute, fill-factor, reference and check properties for inline constraints but
' builds its own text.
Imports System.Text

Namespace SqlObjects

    <Serializable>
    Public Class ConstraintDefinition
        Inherits BaseSQLObject
        Implements IConstraintDefinition

        ''' <summary>
        ''' -1 means no fill factor; GenerateSql writes WITH FILLFACTOR for any value of 0 or more.
        ''' </summary>
        Private _val_FillFactor As Integer = -1
        Private _val_ConstraintAttributes As ConstraintAttributes
        Private _val_Check As ICheckDefinition

        Private _val_Default As IDefaultDefinition
        ''' <summary>
        ''' Created with the instance and exposed read-only, so callers add key columns to this one
        ''' collection.
        ''' </summary>
        Private _val_ExistingColumns As IExistingColumns = New ExistingColumns
        Private _val_ReferenceDefinition As IReferenceDefinition
        ''' <summary>
        ''' True by default, so an added constraint starts with WITH CHECK ADD unless this is set to
        ''' False.
        ''' </summary>
        Private _val_WithCheck As Boolean = True


        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Attributes are flags; e.g. PRIMARY_KEY combined with CLUSTERED renders " PRIMARY KEY
        ''' CLUSTERED".
        ''' </summary>
        Public Sub New(ConstraintAttributes As ConstraintAttributes)
            MyBase.New()
            Me._val_ConstraintAttributes = ConstraintAttributes
        End Sub

        Public Property FillFactor As Integer Implements IConstraintDefinition.FillFactor
            Get
                Return _val_FillFactor
            End Get
            Set(value As Integer)
                _val_FillFactor = value
            End Set
        End Property

        Public Property ConstraintAttributes As ConstraintAttributes Implements IConstraintDefinition.ConstraintAttributes
            Get
                Return _val_ConstraintAttributes
            End Get
            Set(value As ConstraintAttributes)
                _val_ConstraintAttributes = value
            End Set
        End Property

        Public Property Check As ICheckDefinition Implements IConstraintDefinition.Check
            Get
                Return _val_Check
            End Get
            Set(value As ICheckDefinition)
                _val_Check = value
            End Set
        End Property

        Public Property DefaultValue As IDefaultDefinition Implements IConstraintDefinition.DefaultValue
            Get
                Return _val_Default
            End Get
            Set(value As IDefaultDefinition)
                _val_Default = value
            End Set
        End Property

        Public ReadOnly Property ExistingColumns As IExistingColumns Implements IConstraintDefinition.ExistingColumns
            Get
                Return _val_ExistingColumns
            End Get
        End Property

        Public Property ReferenceDefinition As IReferenceDefinition Implements IConstraintDefinition.ReferenceDefinition
            Get
                Return _val_ReferenceDefinition
            End Get
            Set(value As IReferenceDefinition)
                _val_ReferenceDefinition = value
            End Set
        End Property

        Public Property WithCheck As Boolean Implements IConstraintDefinition.WithCheck
            Get
                Return _val_WithCheck
            End Get
            Set(value As Boolean)
                _val_WithCheck = value
            End Set
        End Property

        ''' <summary>
        ''' With addingStatement True the result is prefixed for use inside ALTER TABLE; with False
        ''' it starts at CONSTRAINT.
        ''' </summary>
        Public Function GenerateSql(addingStatement As Boolean) As String

            Dim sql As New StringBuilder

            If addingStatement Then

                If Me.WithCheck Then

                    sql.AppendFormat("WITH CHECK ADD ", Me.Name)

                Else

                    sql.AppendFormat("WITH NOCHECK ADD ", Me.Name)
                End If

            End If

            ' The name comes from the inherited Name property and is written unquoted.
            sql.AppendFormat("CONSTRAINT {0}", Me.Name)

            If (Me.ConstraintAttributes And ConstraintAttributes.PRIMARY_KEY) = ConstraintAttributes.PRIMARY_KEY Then

                sql.Append(" PRIMARY KEY")
            End If

            If (Me.ConstraintAttributes And ConstraintAttributes.UNIQUE) = ConstraintAttributes.UNIQUE Then

                sql.Append(" UNIQUE")
            End If

            If (Me.ConstraintAttributes And ConstraintAttributes.CLUSTERED) = ConstraintAttributes.CLUSTERED Then

                sql.Append(" CLUSTERED")
            End If

            If (Me.ConstraintAttributes And ConstraintAttributes.NONCLUSTERED) = ConstraintAttributes.NONCLUSTERED Then

                sql.Append(" NONCLUSTERED")
            End If

            If (Me.ConstraintAttributes And ConstraintAttributes.FOREIGN_KEY) = ConstraintAttributes.FOREIGN_KEY Then

                sql.Append(" FOREIGN KEY ")
            End If

            ' Each key column is followed by a space; e.g. columns A and B give " ( A , B  )".
            If Me.ExistingColumns.Count > 0 Then
                sql.Append(" ( ")
                Dim firstColumn = True

                For Each column As IExistingColumn In Me.ExistingColumns

                    If Not firstColumn Then sql.Append(", ")

                    sql.Append(column.Name)
                    sql.Append(" ")
                    firstColumn = False
                Next

                sql.Append(" )")
            End If

            If Me.FillFactor >= 0 Then

                sql.AppendFormat(" WITH FILLFACTOR = {0}", Me.FillFactor)
            End If

            ' When FOREIGN_KEY is flagged, ReferenceDefinition must be set, because its Table.Name
            ' is read without a Nothing check.
            If (Me.ConstraintAttributes And ConstraintAttributes.FOREIGN_KEY) = ConstraintAttributes.FOREIGN_KEY Then

                sql.Append(" REFERENCES ")
                sql.Append(Me.ReferenceDefinition.Table.Name)

                ' Referenced columns are optional; with columns Id and Code this appends " ( Id,
                ' Code ) ".
                If Me.ReferenceDefinition.Columns.Count > 0 Then

                    sql.Append(" ( ")
                    Dim firstColumn = True

                    For Each column As IColumn In Me.ReferenceDefinition.Columns

                        If Not firstColumn Then sql.Append(", ")

                        sql.Append(column.Name)
                        firstColumn = False
                    Next

                    sql.Append(" ) ")
                End If

                If (Me.ReferenceDefinition.ReferenceAttributes And ReferenceAttributes.ON_DELETE_CASCADE) = ReferenceAttributes.ON_DELETE_CASCADE Then

                    sql.Append(" ON DELETE CASCADE")
                End If


                If (Me.ReferenceDefinition.ReferenceAttributes And ReferenceAttributes.ON_UPDATE_CASCADE) = ReferenceAttributes.ON_UPDATE_CASCADE Then

                    sql.Append(" ON UPDATE CASCADE")
                End If


            End If

            ' The check expression is inserted verbatim between the parentheses.
            If Not Me.Check Is Nothing Then

                sql.AppendFormat(" CHECK ( {0} )", Me.Check.LogicalExpression)
            End If

            ' Example: DefaultValue 0 for column Qty appends " DEFAULT (0) FOR Qty".
            If Not Me.DefaultValue Is Nothing Then

                sql.AppendFormat(" DEFAULT ({0}) FOR {1}", Me.DefaultValue.DefaultValue, Me.DefaultValue.ColumnName)
            End If


            Return sql.ToString


        End Function

    End Class

End Namespace
