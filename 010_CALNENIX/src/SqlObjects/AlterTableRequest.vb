' Turns a set of pending table changes into the text of one ALTER TABLE statement. Callers fill
' seven collections, reached through read-only properties, and set a target Table. BuildSQL then
' walks the collections in a fixed section order and joins every item into a single
' comma-separated list. Every constructor runs Init first, so all collections exist and start
' empty. The Table is the only part that can be replaced later.
Imports System.Text

Namespace SqlObjects

    <Serializable>
    Public Class AlterTableRequest
        Inherits BaseRequest
        Implements IAlterTableRequest, IDDLRequest


        ''' <summary>
        ''' Init creates each collection once, and the properties hand out those same instances.
        ''' Callers therefore queue changes by adding items to them, not by assigning new
        ''' collections.
        ''' </summary>
        Private _AddedColumns As IColumnDefinitions
        Private _AddedConstraints As IConstraintDefinitions
        Private _AlteredColumns As IColumnDefinitions
        Private _DroppedConstraints As IConstraintDefinitions
        ''' <summary>
        ''' Init never sets this field, so the Protected and Name-only constructors leave it
        ''' Nothing. It must be assigned before BuildSQL runs, because BuildSQL reads Me.Table.Name.
        ''' </summary>
        Private _Table As ITable
        Private _AlteredConstraints As IAlteredObjects
        Private _AlteredTriggers As IAlteredObjects
        Private _DroppedColumns As IColumns


        ''' <summary>
        ''' Leaves Table unset and is callable only from subclasses.
        ''' </summary>
        Protected Sub New()
            MyBase.New()
            Me.Init()
        End Sub

        Public Sub New(Name As String)
            MyBase.New(Name)
            Me.Init()
        End Sub

        Public Sub New(Name As String, TableName As String)
            MyBase.New(Name)
            Me.Init()
            ' Wraps the bare name in a new Table so BuildSQL can read Name the same way for both
            ' overloads.
            Me.Table = New Table(TableName)
        End Sub

        Public Sub New(Name As String, Table As ITable)
            MyBase.New(Name)
            Me.Init()
            Me.Table = Table
        End Sub

        ''' <summary>
        ''' Replaces all seven collections with empty ones, so calling it again on a filled request
        ''' drops every queued change.
        ''' </summary>
        Protected Sub Init()

            _AddedColumns = New ColumnDefinitions
            _AddedConstraints = New ConstraintDefinitions
            _AlteredColumns = New ColumnDefinitions
            _DroppedConstraints = New ConstraintDefinitions
            _AlteredConstraints = New AlteredObjects
            _AlteredTriggers = New AlteredObjects
            _DroppedColumns = New Columns

        End Sub

        ''' <summary>
        ''' Sections are written in a fixed order: altered columns, added columns, added
        ''' constraints, dropped columns, dropped constraints, constraint checking, triggers.
        ''' firstTime spans every section. Only the first item in the whole statement has no leading
        ''' ", ". ALTER COLUMN is written before every altered column. ADD and DROP COLUMN are
        ''' written once, before the first item of their section.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String

            ' Worked example: one altered column A and two added columns B and C give the lines
            ' "ALTER COLUMN A", ", ADD B" and ", C". With no items in any collection, only the
            ' header line is returned.
            Dim sql As New StringBuilder

            sql.Append("ALTER TABLE ")
            sql.Append(Me.Table.Name)
            sql.Append(System.Environment.NewLine)

            ' Raises the indent level so InsertTabs(0) prefixes each item line. The Unindent at
            ' the end must stay paired with it.
            Me.TabHelper.Indent()
            Dim firstTime As Boolean = True

            For Each cdef As IColumnDefinition In Me.AlteredColumns

                sql.Append(InsertTabs(0))

                If Not firstTime Then sql.Append(", ")

                sql.Append("ALTER COLUMN ")

                sql.Append(cdef.ToString)
                sql.Append(System.Environment.NewLine)

                firstTime = False
            Next

            ' A second flag, separate from firstTime. It controls only the section keyword, while
            ' firstTime controls only the comma.
            Dim sectionStart As Boolean = True
            For Each cdef As IColumnDefinition In Me.AddedColumns
                sql.Append(InsertTabs(0))

                If Not firstTime Then sql.Append(", ")
                If sectionStart Then sql.Append("ADD ")

                sql.Append(cdef.ToString)
                sql.Append(System.Environment.NewLine)

                firstTime = False
                sectionStart = False
            Next

            ' The loop variable is the concrete ConstraintDefinition class, so each item is cast
            ' to it. An item of another IConstraintDefinition type raises InvalidCastException
            ' here.
            For Each cdef As ConstraintDefinition In Me.AddedConstraints

                sql.Append(InsertTabs(0))

                If Not firstTime Then sql.Append(", ")

                ' The whole clause comes from the constraint's own GenerateSql; no keyword is
                ' added here.
                sql.Append(cdef.GenerateSql(True))
                sql.Append(System.Environment.NewLine)
                firstTime = False

            Next

            ' Reset so the DROP COLUMN keyword appears once, before the first dropped column, as
            ' ADD does for added columns.
            sectionStart = True
            For Each col As IColumn In Me.DroppedColumns

                sql.Append(InsertTabs(0))

                If Not firstTime Then sql.Append(", ")
                If sectionStart Then sql.Append("DROP COLUMN ")

                sql.Append(col.Name)
                sql.Append(System.Environment.NewLine)

                firstTime = False
                sectionStart = False
            Next

            ' Only the Name of each dropped constraint is used; the rest of its definition is
            ' ignored.
            For Each constraint As IConstraintDefinition In Me.DroppedConstraints
                sql.Append(InsertTabs(0))

                If Not firstTime Then sql.Append(", ")

                sql.Append("DROP CONSTRAINT ")
                sql.Append(constraint.Name)
                sql.Append(System.Environment.NewLine)

                firstTime = False
            Next


            For Each constraint As IAlteredObject In Me.AlteredConstraints
                sql.Append(InsertTabs(0))

                If Not firstTime Then sql.Append(", ")

                ' IsEnabled True turns checking on with CHECK, and False turns it off with
                ' NOCHECK.
                If constraint.IsEnabled Then

                    sql.Append("CHECK CONSTRAINT ")
                Else

                    sql.Append("NOCHECK CONSTRAINT ")
                End If

                sql.Append(constraint.Name)
                sql.Append(System.Environment.NewLine)

                firstTime = False
            Next

            For Each trigger As IAlteredObject In Me.AlteredTriggers
                sql.Append(InsertTabs(0))

                If Not firstTime Then sql.Append(", ")

                ' Same IsEnabled switch as for constraints, mapped to ENABLE or DISABLE.
                If trigger.IsEnabled Then

                    sql.Append("ENABLE TRIGGER ")
                Else
                    sql.Append("DISABLE TRIGGER ")
                End If

                sql.Append(trigger.Name)
                sql.Append(System.Environment.NewLine)

                firstTime = False
            Next


            Me.TabHelper.Unindent()
            ' The returned text ends with a NewLine after the last item line.
            Return sql.ToString
        End Function


        ''' <summary>
        ''' Returns the live collection built in Init, so additions made through it show up in the
        ''' next BuildSQL.
        ''' </summary>
        Public ReadOnly Property AddedColumns As IColumnDefinitions Implements IAlterTableRequest.AddedColumns
            Get
                Return Me._AddedColumns
            End Get
        End Property

        Public ReadOnly Property AddedConstraints As IConstraintDefinitions Implements IAlterTableRequest.AddedConstraints
            Get
                Return Me._AddedConstraints
            End Get
        End Property

        Public ReadOnly Property AlteredColumns As IColumnDefinitions Implements IAlterTableRequest.AlteredColumns
            Get
                Return Me._AlteredColumns
            End Get
        End Property

        Public ReadOnly Property DroppedColumns As IColumns Implements IAlterTableRequest.DroppedColumns
            Get
                Return Me._DroppedColumns
            End Get
        End Property

        Public ReadOnly Property DroppedConstraints As IConstraintDefinitions Implements IAlterTableRequest.DroppedConstraints
            Get
                Return Me._DroppedConstraints
            End Get
        End Property

        ''' <summary>
        ''' Changing Table after queuing items changes only the name in the header; the queued items
        ''' are kept as they are.
        ''' </summary>
        Public Property Table As ITable Implements IAlterTableRequest.Table
            Get
                Return Me._Table
            End Get
            Set(value As ITable)
                Me._Table = value
            End Set
        End Property


        Public ReadOnly Property AlteredConstraints As IAlteredObjects Implements IAlterTableRequest.AlteredConstraints
            Get
                Return Me._AlteredConstraints
            End Get
        End Property

        Public ReadOnly Property AlteredTriggers As IAlteredObjects Implements IAlterTableRequest.AlteredTriggers
            Get
                Return Me._AlteredTriggers
            End Get
        End Property


    End Class

End Namespace
