' Describes one column for table DDL and renders it through ToString, which
' AlterTableRequest.BuildSQL appends for altered and added columns. A computed column renders as
' its name, AS and the expression. Otherwise the name is followed by the data type and then
' optional COLLATE, DEFAULT, IDENTITY, ROWGUIDCOL, NULL, NOT NULL and inline-constraint parts, in
' that fixed order. Flags in ColumnAttributes and in the constraint's ConstraintAttributes are
' each tested with a bitwise And, so several can be combined. Every constructor sets the identity
' seed and increment to 1.
Imports System.Text

Namespace SqlObjects

    <Serializable>
    Public Class ColumnDefinition
        Inherits Column
        Implements IColumnDefinition


        ''' <summary>
        ''' Collation name written after COLLATE; Nothing omits the clause.
        ''' </summary>
        Private _val_Collate As String
        Private _val_ColumnAttributes As ColumnAttributes
        Private _val_ComputedColumnExpression As String
        ''' <summary>
        ''' Inline constraint whose keywords, fill factor, reference and check follow the
        ''' nullability keywords.
        ''' </summary>
        Private _val_ConstraintDefinition As IConstraintDefinition
        Private _val_DataType As IDataType
        ''' <summary>
        ''' Default expression text written verbatim after DEFAULT; Nothing omits it.
        ''' </summary>
        Private _val_Default As String
        ''' <summary>
        ''' Identity step and start, used only when ColumnAttributes includes IDENTITY; both start
        ''' at 1 in every constructor.
        ''' </summary>
        Private _val_IdentityIncrement As Integer
        Private _val_IdentitySeed As Integer

        Protected Sub New()
            MyBase.New()
            _val_IdentityIncrement = 1
            _val_IdentitySeed = 1
        End Sub

        Public Sub New(TableName As String, Name As String)
            MyBase.New(TableName, Name)
            _val_IdentityIncrement = 1
            _val_IdentitySeed = 1

        End Sub

        ''' <summary>
        ''' Computed-column overload: DataType stays Nothing, which ToString accepts because the
        ''' computed path never reads it.
        ''' </summary>
        Public Sub New(TableName As String, Name As String, ComputedColumnExpression As String)
            MyBase.New(TableName, Name)
            _val_IdentityIncrement = 1
            _val_IdentitySeed = 1
            Me._val_ComputedColumnExpression = ComputedColumnExpression
        End Sub

        ''' <summary>
        ''' ColumnAttributes defaults to NULL, so a column built this way renders " NULL" unless the
        ''' attributes are changed.
        ''' </summary>
        Public Sub New(TableName As String, Name As String, DataType As IDataType, Optional ColumnAttributes As ColumnAttributes = CALNENIX.SqlObjects.ColumnAttributes.NULL)
            MyBase.New(TableName, Name)
            _val_IdentityIncrement = 1
            _val_IdentitySeed = 1
            Me._val_DataType = DataType
            Me._val_ColumnAttributes = ColumnAttributes
        End Sub

        Public Sub New(Table As ITable, Name As String)
            MyBase.New(Table, Name)
            _val_IdentityIncrement = 1
            _val_IdentitySeed = 1
        End Sub

        Public Sub New(Table As ITable, Name As String, ComputedColumnExpression As String)
            MyBase.New(Table, Name)
            _val_IdentityIncrement = 1
            _val_IdentitySeed = 1
            Me._val_ComputedColumnExpression = ComputedColumnExpression
        End Sub

        Public Sub New(Table As ITable, Name As String, DataType As IDataType, Optional ColumnAttributes As ColumnAttributes = CALNENIX.SqlObjects.ColumnAttributes.NULL)
            MyBase.New(Table, Name)
            _val_IdentityIncrement = 1
            _val_IdentitySeed = 1
            Me._val_DataType = DataType
            Me._val_ColumnAttributes = ColumnAttributes
        End Sub


        Public Property Collate As String Implements IColumnDefinition.Collate
            Get
                Return _val_Collate
            End Get
            Set(value As String)
                _val_Collate = value
            End Set
        End Property

        Public Property ColumnAttributes As ColumnAttributes Implements IColumnDefinition.ColumnAttributes
            Get
                Return _val_ColumnAttributes
            End Get
            Set(value As ColumnAttributes)
                _val_ColumnAttributes = value
            End Set
        End Property

        Public Property ComputedColumnExpression As String Implements IColumnDefinition.ComputedColumnExpression
            Get
                Return _val_ComputedColumnExpression
            End Get
            Set(value As String)
                _val_ComputedColumnExpression = value
            End Set
        End Property

        Public Property ConstraintDefinition As IConstraintDefinition Implements IColumnDefinition.ConstraintDefinition
            Get
                Return _val_ConstraintDefinition
            End Get
            Set(value As IConstraintDefinition)
                _val_ConstraintDefinition = value
            End Set
        End Property

        Public Property DataType As IDataType Implements IColumnDefinition.DataType
            Get
                Return _val_DataType
            End Get
            Set(value As IDataType)
                _val_DataType = value
            End Set
        End Property

        Public Property [Default] As String Implements IColumnDefinition.Default
            Get
                Return _val_Default
            End Get
            Set(value As String)
                _val_Default = value
            End Set
        End Property

        Public Property IdentityIncrement As Integer Implements IColumnDefinition.IdentityIncrement
            Get
                Return _val_IdentityIncrement
            End Get
            Set(value As Integer)
                _val_IdentityIncrement = value
            End Set
        End Property

        Public Property IdentitySeed As Integer Implements IColumnDefinition.IdentitySeed
            Get
                Return _val_IdentitySeed
            End Get
            Set(value As Integer)
                _val_IdentitySeed = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the column clause as SQL text. It throws ApplicationException for a non-computed
        ''' column without a data type, or for a FOREIGN_KEY constraint without a reference.
        ''' </summary>
        Public Overrides Function ToString() As String

            Dim sql As New StringBuilder

            ' A non-Nothing ComputedColumnExpression wins, and data type, collation, default,
            ' attributes and constraint are all ignored on this path.
            If Not Me.ComputedColumnExpression Is Nothing Then

                sql.Append(Me.Name)
                sql.Append(" AS ")
                sql.Append(Me.ComputedColumnExpression)

            Else

                If Me.DataType Is Nothing Then
                    Throw New ApplicationException("The column's data type is not specified.")
                End If

                sql.Append(Me.Name)
                sql.Append(" ")
                sql.Append(Me.DataType.ToString)

                If Not Me.Collate Is Nothing Then

                    sql.Append(" COLLATE ")
                    sql.Append(Me.Collate)
                End If

                If Not Me.Default Is Nothing Then

                    sql.Append(" DEFAULT ")
                    sql.Append(Me.Default)
                End If


                ' Example: IDENTITY with IdentitySeed 100 and IdentityIncrement 5 appends "
                ' IDENTITY (100, 5)"; with the defaults it is " IDENTITY (1, 1)".
                If (Me.ColumnAttributes And ColumnAttributes.IDENTITY) = ColumnAttributes.IDENTITY Then

                    sql.AppendFormat(" IDENTITY ({0}, {1})", Me.IdentitySeed, Me.IdentityIncrement)
                End If

                If (Me.ColumnAttributes And ColumnAttributes.ROWGUIDCOL) = ColumnAttributes.ROWGUIDCOL Then

                    sql.AppendFormat(" ROWGUIDCOL", Me.IdentitySeed, Me.IdentityIncrement)
                End If

                ' NULL and NOT_NULL are tested separately, so each flag present adds its own
                ' keyword.
                If (Me.ColumnAttributes And ColumnAttributes.NULL) = ColumnAttributes.NULL Then
                    sql.Append(" NULL")
                End If

                If (Me.ColumnAttributes And ColumnAttributes.NOT_NULL) = ColumnAttributes.NOT_NULL Then
                    sql.Append(" NOT NULL")
                End If


                ' The constraint's Name and ExistingColumns are not read here; only its
                ' attributes, fill factor, reference and check are rendered inline.
                If Not Me.ConstraintDefinition Is Nothing Then

                    If (Me.ConstraintDefinition.ConstraintAttributes And ConstraintAttributes.PRIMARY_KEY) = ConstraintAttributes.PRIMARY_KEY Then

                        sql.Append(" PRIMARY KEY")
                    End If


                    If (Me.ConstraintDefinition.ConstraintAttributes And ConstraintAttributes.UNIQUE) = ConstraintAttributes.UNIQUE Then

                        sql.Append(" UNIQUE")
                    End If

                    If (Me.ConstraintDefinition.ConstraintAttributes And ConstraintAttributes.CLUSTERED) = ConstraintAttributes.CLUSTERED Then

                        sql.Append(" CLUSTERED")
                    End If

                    If (Me.ConstraintDefinition.ConstraintAttributes And ConstraintAttributes.NONCLUSTERED) = ConstraintAttributes.NONCLUSTERED Then

                        sql.Append(" NONCLUSTERED")
                    End If

                    ' A FillFactor below 0 (the ConstraintDefinition default is -1) omits the
                    ' clause; 0 and above are written, e.g. 80 gives " WITH FILLFACTOR = 80".
                    If Me.ConstraintDefinition.FillFactor >= 0 Then

                        sql.AppendFormat(" WITH FILLFACTOR = {0}", Me.ConstraintDefinition.FillFactor)
                    End If

                    If (Me.ConstraintDefinition.ConstraintAttributes And ConstraintAttributes.FOREIGN_KEY) = ConstraintAttributes.FOREIGN_KEY Then

                        ' A foreign key needs a ReferenceDefinition to name the referenced table,
                        ' so its absence raises an ApplicationException.
                        If Me.ConstraintDefinition.ReferenceDefinition Is Nothing Then
                            Throw New ApplicationException("The reference (Foreign key) is not specified.")
                        End If

                        sql.AppendFormat(" FOREIGN KEY REFERENCES {0}", Me.ConstraintDefinition.ReferenceDefinition.Table.Name)
                        ' The referenced column list is optional: with no columns only the table
                        ' name is written, while columns Id and Code write "(Id, Code)" directly
                        ' after it.
                        If Me.ConstraintDefinition.ReferenceDefinition.Columns.Count > 0 Then

                            sql.Append("(")
                            Dim firstColumn = True

                            For Each column As IColumn In Me.ConstraintDefinition.ReferenceDefinition.Columns

                                If Not firstColumn Then sql.Append(", ")
                                sql.Append(column.Name)

                                firstColumn = False
                            Next

                            sql.Append(")")
                        End If

                        ' ON DELETE CASCADE and ON UPDATE CASCADE are independent flags on the
                        ' reference, written in that order when set.
                        If (Me.ConstraintDefinition.ReferenceDefinition.ReferenceAttributes And ReferenceAttributes.ON_DELETE_CASCADE) = ReferenceAttributes.ON_DELETE_CASCADE Then

                            sql.Append(" ON DELETE CASCADE")
                        End If

                        If (Me.ConstraintDefinition.ReferenceDefinition.ReferenceAttributes And ReferenceAttributes.ON_UPDATE_CASCADE) = ReferenceAttributes.ON_UPDATE_CASCADE Then

                            sql.Append(" ON UPDATE CASCADE")
                        End If

                    End If

                    If Not Me.ConstraintDefinition.Check Is Nothing Then

                        ' The check expression is inserted unchanged, so it must already be valid
                        ' SQL.
                        sql.AppendFormat(" CHECK ( {0} )", Me.ConstraintDefinition.Check.LogicalExpression)
                    End If

                End If

            End If

            Return sql.ToString
        End Function


    End Class

End Namespace
