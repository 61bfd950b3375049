Imports System.Text

Namespace SqlObjects
''' <summary>
''' Create a new table
''' </summary>
<Serializable()> _
Public Class CreateTableRequest
    Inherits BaseRequest
    Implements ICreateTableRequest, IDDLRequest

#Region "Constructors"
    Protected Sub New()
        'Serialization
    End Sub

    ''' <summary>
    ''' Build a new Create Table Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <remarks>
    ''' You should use this constructor if you are using the [CalnenixBase] object 
    ''' and setting the Data Module manually as it requires a name to ensure uniqueness
    ''' in the Data Module
    ''' </remarks>
    Public Sub New(ByVal Name As String)
        ' This constructor leaves Table unset. It must be assigned before BuildSQL, which reads
        ' Table.Name.
        MyBase.New(Name)
    End Sub

    ''' <summary>
    ''' Build a Create Table Request
    ''' </summary> 
    ''' <param name="Name">A unique name for the request</param>
    ''' <param name="TableName">The name of the table</param>
    Public Sub New(ByVal Name As String, ByVal TableName As String)
        MyBase.New(Name)
        Me.Table = New Table(TableName)
    End Sub

    ''' <summary>
    ''' Build a Create Table Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <param name="Table">A reference to a Table object</param>
    Public Sub New(ByVal Name As String, ByVal Table As ITable)
        MyBase.New(Name)
        Me.Table = Table
    End Sub

#End Region

#Region "Implementation"

    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder()
        sb.Append("CREATE TABLE ")
        ' The table name is appended as given, with no quoting or schema added.
        sb.Append(Me.Table.Name)
        sb.Append("(")
        sb.Append(Environment.NewLine)
        ' Raised only while the columns and constraints are written, and restored before the
        ' closing parenthesis.
        IndentLevel += 1
        sb.Append(WriteColumnsAndConstraints(Me, TabHelper))
        IndentLevel -= 1
        sb.Append(InsertTabs(0))
        sb.Append(")")

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Shared so any ICreateTableRequest can reuse it. Columns come first, then constraints. One
    ''' firstRow flag spans both loops, so every item but the very first starts with ", ". For
    ''' example, columns A and B plus a constraint PK give "A", ", B", ", PK". With neither present
    ''' it returns an empty string, giving "CREATE TABLE t(" followed by ")".
    ''' </summary>
    Friend Shared Function WriteColumnsAndConstraints(ByVal createTableRequest As ICreateTableRequest, ByVal tabHelper As TabHelper) As String
        Dim sb As New StringBuilder

        Dim firstRow As Boolean = True

        For Each columnDefinition As IColumnDefinition In createTableRequest.AddedColumns
            sb.Append(tabHelper.GetTabs())
            If Not firstRow Then
                sb.Append(", ")
            End If
            sb.Append(columnDefinition.ToString())
            sb.Append(Environment.NewLine)
            firstRow = False
        Next

        For Each constraintDefinition As ConstraintDefinition In createTableRequest.AddedConstraints
            sb.Append(tabHelper.GetTabs())
            If Not firstRow Then
                sb.Append(", ")
            End If
            sb.Append(constraintDefinition.GenerateSql(False))
            sb.Append(Environment.NewLine)
            firstRow = False
        Next


        Return sb.ToString()

    End Function


    ''' <summary>
    ''' Created with the instance and exposed read-only, so callers add columns to it rather than
    ''' replace it.
    ''' </summary>
    Private _val_AddedColumns As IColumnDefinitions = New ColumnDefinitions

    ''' <summary>
    ''' A collection of  Columns
    ''' </summary>
    ReadOnly Property AddedColumns As IColumnDefinitions Implements ICreateTableRequest.AddedColumns
        Get
            Return _val_AddedColumns
        End Get
    End Property

    ''' <summary>
    ''' Same rule as AddedColumns: constraints are written after every column, in collection order.
    ''' </summary>
    Private _val_AddedConstraints As IConstraintDefinitions = New ConstraintDefinitions

    ''' <summary>
    ''' A collection of Constraints for the table
    ''' </summary>
    ReadOnly Property AddedConstraints As IConstraintDefinitions Implements ICreateTableRequest.AddedConstraints
        Get
            Return _val_AddedConstraints
        End Get
    End Property

    Private _val_Table As ITable

    ''' <summary>
    ''' The Table being created
    ''' </summary>
    Public Property Table As ITable Implements ICreateTableRequest.Table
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
