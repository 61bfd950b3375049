' Builds the CREATE statement for a multistatement table-valued function: BuildSQL prefixes CREATE
' to the output of WriteDeclarationAndBody. That method writes the function clause, RETURNS with
' the table variable and its columns, the WITH clause, and an AS BEGIN ... RETURN END block around
' Body. The returned table's columns and constraints come from TableDefinition through
' CreateTableRequest.WriteColumnsAndConstraints, which is given this request's TabHelper. Each
' Indent on TabHelper is matched by an Unindent, so the helper ends at the level it started.
Imports System.Text

Namespace SqlObjects

    <Serializable>
    Public Class CreateMultistatementFunctionRequest
        Inherits FunctionDDLRequest
        Implements ICreateMultistatementFunctionRequest

        ''' <summary>
        ''' Starts as String.Empty; its text is copied unchanged between the blank lines after AS
        ''' BEGIN.
        ''' </summary>
        Private _val_Body As String = String.Empty
        Private _val_VariableName As String
        ''' <summary>
        ''' Starts as an empty CreateTableRequest; callers add to it to define the columns of the
        ''' returned table.
        ''' </summary>
        Private _val_TableDefinition As ICreateTableRequest = New CreateTableRequest(String.Empty, String.Empty)

        Protected Sub New()
            MyBase.New()
        End Sub

        Public Sub New(Name As String, FunctionName As String, VariableName As String, Optional FunctionAttributes As FunctionAttributes = CALNENIX.SqlObjects.FunctionAttributes.NONE)
            MyBase.New(Name, FunctionName, FunctionAttributes)
            Me.VariableName = VariableName
        End Sub

        Public Sub New(Name As String, [Function] As [Function], VariableName As String, Optional FunctionAttributes As FunctionAttributes = CALNENIX.SqlObjects.FunctionAttributes.NONE)
            MyBase.New(Name, [Function], FunctionAttributes)
            Me.VariableName = VariableName
        End Sub

        Protected Overrides Function BuildSQL() As String
            Dim sql As New StringBuilder
            sql.Append("CREATE ")
            sql.Append(WriteDeclarationAndBody())
            Return sql.ToString
        End Function

        Protected Function WriteDeclarationAndBody() As String
            Dim declarationSQL As New StringBuilder

            declarationSQL.Append(WriteFunctionClause(Me, Me.TabHelper)) 'name and parameters
            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(InsertTabs(0))
            declarationSQL.Append("RETURNS ")
            ' VariableName must be set, since StartsWith is called on it; "Result" becomes
            ' "@Result", while "@Result" is kept as is.
            If Not Me.VariableName.StartsWith("@") Then declarationSQL.Append("@")
            declarationSQL.Append(Me.VariableName)
            declarationSQL.Append(" TABLE ")
            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(InsertTabs(0))
            declarationSQL.Append("( ")
            ' Indents the helper so the column lines sit one level deeper than RETURNS; this is
            ' undone before the closing parenthesis.
            Me.TabHelper.Indent()
            declarationSQL.Append(CreateTableRequest.WriteColumnsAndConstraints(Me.TableDefinition, Me.TabHelper))

            Me.TabHelper.Unindent()
            declarationSQL.Append(")")
            declarationSQL.Append(WriteWithClause(Me, Me.TabHelper)) '(encryption, schemabinding)

            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(InsertTabs(0))
            declarationSQL.Append("AS BEGIN")

            ' Indenting here places RETURN one level inside BEGIN; Body itself is appended
            ' verbatim without added tabs.
            Me.TabHelper.Indent()

            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(Me.Body)
            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(InsertTabs(0))
            declarationSQL.Append("RETURN")

            ' Unindents before END so END lines up with AS BEGIN.
            Me.TabHelper.Unindent()
            declarationSQL.Append(System.Environment.NewLine)
            declarationSQL.Append(InsertTabs(0))
            declarationSQL.Append("END")

            Return declarationSQL.ToString
        End Function

        Public Property Body As String Implements ICreateMultistatementFunctionRequest.Body
            Get
                Return Me._val_Body
            End Get
            Set(value As String)
                Me._val_Body = value
            End Set
        End Property

        Public Property VariableName As String Implements ICreateMultistatementFunctionRequest.VariableName
            Get
                Return Me._val_VariableName
            End Get
            Set(value As String)
                Me._val_VariableName = value
            End Set
        End Property

        Public Property TableDefinition As ICreateTableRequest Implements ICreateMultistatementFunctionRequest.TableDefinition
            Get
                Return Me._val_TableDefinition
            End Get
            Set(value As ICreateTableRequest)
                Me._val_TableDefinition = value
            End Set
        End Property

    End Class

End Namespace
