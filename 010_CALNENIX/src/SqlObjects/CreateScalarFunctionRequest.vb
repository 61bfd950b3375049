Imports System.Text

Namespace SqlObjects
''' <summary>
''' Create a new Scalar Function
''' </summary>
    <Serializable()> _
        Public Class CreateScalarFunctionRequest
        Inherits FunctionDDLRequest
        Implements ICreateScalarFunctionRequest, IDDLRequest


#Region "Constructors"
        ''' <summary>
        ''' Protected, so code outside derived types cannot build a request without a function name.
        ''' </summary>
        Protected Sub New()
        End Sub
        ''' <summary>
        ''' Type a Create Function Request
        ''' </summary>
        ''' <param name="Name">A unique name for the request</param>
        ''' <param name="FunctionName">The name of the function</param>
        Public Sub New(ByVal Name As String, _
                       ByVal FunctionName As String, _
                       Optional ByVal FunctionAttributes As FunctionAttributes = FunctionAttributes.NONE)
            MyBase.New(Name, FunctionName, FunctionAttributes)
        End Sub

        ''' <summary>
        ''' Type a Create Function Request
        ''' </summary>
        ''' <param name="Name">A unique name for the request</param>
        ''' <param name="Function">A Function object identifying the function</param>
        Public Sub New(ByVal Name As String, _
                       ByVal [Function] As [Function], _
                       Optional ByVal FunctionAttributes As FunctionAttributes = FunctionAttributes.NONE)
            MyBase.New(Name, [Function], FunctionAttributes)
        End Sub

#End Region

#Region "Implementation"

        ''' <summary>
        ''' Only the CREATE keyword is specific to creation. Everything after it comes from
        ''' WriteDeclarationAndBody.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String
            Dim sb As New StringBuilder()

            sb.Append("CREATE ")
            sb.Append(WriteDeclarationAndBody())

            Return sb.ToString()
        End Function

        Private _val_ReturnType As IDataType

        ''' <summary>
        ''' The Data Type that is returned from the Function
        ''' </summary>
        Public Property ReturnType() As IDataType Implements ICreateScalarFunctionRequest.ReturnType
            Get
                Return _val_ReturnType
            End Get
            Set(ByVal value As IDataType)
                _val_ReturnType = value
            End Set
        End Property

        ''' <summary>
        ''' Writes the parts in this order: FUNCTION clause, RETURNS type, optional WITH options,
        ''' AS, then BEGIN, the body and END. T-SQL expects the WITH options after RETURNS and
        ''' before AS.
        ''' </summary>
        Protected Function WriteDeclarationAndBody() As String
            Dim sb As New StringBuilder()

            'First Print the Function Clause
            sb.Append(FunctionDDLRequest.WriteFunctionClause(Me, Me.TabHelper))

            sb.Append(Environment.NewLine)
            sb.Append(Me.InsertTabs(0))
            sb.Append("RETURNS ")
            ' ReturnType must be set before the SQL is built, because its ToString supplies the
            ' type text.
            sb.Append(Me.ReturnType.ToString())

            'Now we also put any other With Clauses here
            sb.Append(FunctionDDLRequest.WriteWithClause(Me, Me.TabHelper))
            ' WriteWithClause returns an empty string when no attribute is set, so this newline
            ' always puts AS on a line of its own.
            sb.Append(Environment.NewLine)
            sb.Append(Me.InsertTabs(0))
            sb.Append("AS")

            sb.Append(Environment.NewLine)
            sb.Append(Me.InsertTabs(0))
            sb.Append("BEGIN")
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)

            'Add Body here
            sb.Append(Me.Body)

            ' Body is inserted verbatim. An empty body still produces a BEGIN/END block with only
            ' blank lines inside.
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)

            sb.Append(Me.InsertTabs(0))
            sb.Append("END")

            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Starts empty, so an unset body still yields a complete BEGIN ... END block.
        ''' </summary>
        Private _val_Body As String = String.Empty

        ''' <summary>
        ''' The Body of the Function
        ''' </summary>
        Public Property Body() As String Implements ICreateScalarFunctionRequest.Body
            Get
                Return _val_Body
            End Get
            Set(ByVal value As String)
                _val_Body = value
            End Set
        End Property

#End Region

    End Class
End Namespace
