Imports System.Text

Namespace SqlObjects
''' <summary>
''' Create a new table-valued function
''' </summary>
    <Serializable()> _
    Public Class CreateTableFunctionRequest
        Inherits SelectRequest
        Implements ICreateTableFunctionRequest, IDDLRequest

#Region "Constructors"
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
            ' This type derives from SelectRequest, not FunctionDDLRequest. It therefore keeps its
            ' own Function, FunctionAttributes and ParameterDefinitions so the shared
            ' FunctionDDLRequest clause writers can accept it.
            MyBase.New(Name)
            Me.Function = New [Function](FunctionName)
            Me.FunctionAttributes = FunctionAttributes
        End Sub

        ''' <summary>
        ''' Type a Create Function Request
        ''' </summary>
        ''' <param name="Name">A unique name for the request</param>
        ''' <param name="Function">A Function object identifying the function</param>
        Public Sub New(ByVal Name As String, _
                       ByVal [Function] As [Function], _
                       Optional ByVal FunctionAttributes As FunctionAttributes = FunctionAttributes.NONE)
            MyBase.New(Name)
            Me.Function = [Function]
            Me.FunctionAttributes = FunctionAttributes

        End Sub

#End Region

#Region "Implementation"

        ''' <summary>
        ''' The output is CREATE followed by the inline function declaration and its SELECT.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String
            Dim sb As New StringBuilder()

            sb.Append("CREATE ")
            sb.Append(WriteDeclarationAndBody())

            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Inline table-valued form: RETURNS TABLE, optional WITH options, AS RETURN, then the
        ''' SELECT built by the base request. There is no BEGIN/END, because the body is a single
        ''' RETURN of that SELECT.
        ''' </summary>
        Protected Function WriteDeclarationAndBody() As String
            Dim sb As New StringBuilder()

            'First Print the Function Clause
            sb.Append(FunctionDDLRequest.WriteFunctionClause(Me, Me.TabHelper))

            sb.Append(Environment.NewLine)
            sb.Append(Me.InsertTabs(0))
            sb.Append("RETURNS TABLE")

            'Now we also put any other With Clauses here
            sb.Append(FunctionDDLRequest.WriteWithClause(Me, Me.TabHelper))
            sb.Append(Environment.NewLine)
            sb.Append(Me.InsertTabs(0))
            sb.Append("AS RETURN ")

            ' Raises the shared tab depth so the SELECT nests one level deeper. It must stay
            ' paired with the Unindent below, or later output keeps the extra depth.
            Me.TabHelper.Indent()
            sb.Append(Environment.NewLine)

            'Add the SELECT statement here
            sb.Append(MyBase.BuildSQL())

            ' Restores the depth raised before the SELECT was written.
            Me.TabHelper.Unindent()
            sb.Append(Environment.NewLine)
            sb.Append(Me.InsertTabs(0))

            Return sb.ToString()
        End Function

        Private _val_Function As IFunction

        ''' <summary>
        ''' The Function Definition
        ''' </summary>
        Public Property [Function]() As IFunction Implements IFunctionDDLRequest.Function
            Get
                Return _val_Function
            End Get
            Set(ByVal value As IFunction)
                _val_Function = value
            End Set
        End Property

        Private _val_FunctionAttributes As FunctionAttributes

        ''' <summary>
        ''' Additional attributes associated with the function
        ''' </summary>
        Public Property FunctionAttributes() As FunctionAttributes Implements ICreateTableFunctionRequest.FunctionAttributes
            Get
                Return _val_FunctionAttributes
            End Get
            Set(ByVal value As FunctionAttributes)
                _val_FunctionAttributes = value
            End Set
        End Property

        ''' <summary>
        ''' Created with the instance and exposed read-only, so callers add parameters rather than
        ''' replace the collection. WriteFunctionClause writes them in collection order.
        ''' </summary>
        Private _val_Parameters As IStoredProcedureParameterDefinitions = New StoredProcedureParameterDefinitions
        ''' <summary>
        ''' A collection of Parameter Definitions
        ''' </summary>
        ReadOnly Property ParameterDefinitions As IStoredProcedureParameterDefinitions Implements IFunctionDDLRequest.ParameterDefinitions
            Get
                Return _val_Parameters
            End Get
        End Property
#End Region
    End Class
End Namespace
