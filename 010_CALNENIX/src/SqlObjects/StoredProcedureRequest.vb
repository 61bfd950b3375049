Imports System.Text

Namespace SqlObjects
    <Serializable()> Public Class StoredProcedureRequest
        Inherits BaseRequest
        Implements IStoredProcedureRequest

#Region "Constructors"

        Private Const C_DEFAULT_STORED_PROCEDURE_OWNER As String = "dbo"

        Protected Sub New()
            MyBase.New()
            ' Name and Alias start empty. The public constructors then set both to the procedure
            ' name.
            MyBase.Name = ""
            MyBase.Alias = ""
        End Sub

        Public Sub New(ByVal StoredProcedureName As String)
            Me.New()
            MyBase.Name = StoredProcedureName
            MyBase.Alias = StoredProcedureName
            _Parameters = New StoredProcedureParameterItems
        End Sub

        Public Sub New(ByVal StoredProcedureName As String, ByVal StoredProcedureOwner As String)
            Me.New()
            MyBase.Name = StoredProcedureName
            MyBase.Alias = StoredProcedureName
            _StoredProcedureOwner = StoredProcedureOwner
            _Parameters = New StoredProcedureParameterItems
        End Sub

#End Region

#Region "Storeprocedure Specific Fields"

        Private _StoredProcedureName As String
        Public Property StoredProcedureName() As String Implements IStoredProcedureRequest.StoredProcedureName
            Get
                Return MyBase.Name
            End Get
            Set(ByVal Value As String)
                MyBase.Name = Value
            End Set
        End Property

        Private _StoredProcedureOwner As String = C_DEFAULT_STORED_PROCEDURE_OWNER
        ''' <summary>
        ''' Gets the owner of the stored procedure.
        ''' If no value provided, "dbo" will be used
        ''' </summary>
        ''' <returns>The name of the owner as string in brackets</returns>
        ''' <remarks>The result is always in brackets because this is the format
        ''' supported by SqlServer 2005</remarks>
        Public ReadOnly Property StoredProcedureOwner() As String Implements IStoredProcedureRequest.StoredProcedureOwner
            Get
                ' An owner left as Nothing or empty falls back to dbo, and the fallback is stored
                ' back in the field. The result is always bracketed, for example [dbo].
                If _StoredProcedureOwner Is Nothing OrElse _StoredProcedureOwner.Length = 0 Then _
                _StoredProcedureOwner = C_DEFAULT_STORED_PROCEDURE_OWNER
                Return "[" & _StoredProcedureOwner & "]"
            End Get
        End Property

        Private _Parameters As IStoredProcedureParameterItems = New StoredProcedureParameterItems
        Public Property InvocationParameters As IStoredProcedureParameterItems Implements IStoredProcedureRequest.InvocationParameters
            Get
                Return _Parameters
            End Get
            Set(value As IStoredProcedureParameterItems)
                _Parameters = value
            End Set
        End Property

        Private _ReturnValue As DataSet = New DataSet
#End Region

#Region "ISQLRequest implementaiton"

        ''' <summary>
        ''' Always throw a NotSupported exception
        ''' </summary>
        Public Overrides Property MaxRows() As Long
            Get
                ' MaxRows and Parameters do not apply to a procedure call. Values are passed
                ' through InvocationParameters.
                Throw New NotSupportedException()
            End Get
            Set(ByVal Value As Long)
                Throw New NotSupportedException()
            End Set
        End Property

        ''' <summary>
        ''' Always throw a NotSupported exception
        ''' </summary>
        Public Overrides ReadOnly Property Parameters() As IParameterItems
            Get
                Throw New NotSupportedException()
            End Get
        End Property

        ''' <summary>
        ''' Writes [owner].name, then one name = value line per parameter, with commas between them.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String
            Dim paramCounter As Integer
            Dim paramItem As IStoredProcedureParameterItem
            Dim sb_Params As New StringBuilder

            With sb_Params
                .Append(Me.StoredProcedureOwner) 'Adding the owner
                .Append("."c)
                .Append(Me.QualifiedName)

                .Append(Environment.NewLine)
                MyBase.IndentLevel = 1
                .Append(MyBase.InsertTabs(0))


                ' For each parameter within the stored procedure...
                ' alternative syntax = declare @temp4 as char(5) set @temp4 = 'Hello' exec MyStoredProcedure @Temp4, 1, 'Hello, what do you mean?'

                ' Inline Parameters do not supprt @PARAM=VALUE style notation
                ' Use inline notation exec MyStoredProc Val1, Val2, etc...
                ' ADO.NET 2.0 does not have the ability to provide inline parameter notations
                ' unless we parse the SQL Server Collation syntax to determine if the
                ' ordinal placed parameter values are inline or not...

                ' ADO.NET 2.0 CommandType.Text command will accept '?' dummy symbol instead of its real name
                ' ADO.NET 2.0 already handles the *placeholder* parameter upgrade to each providers real placeholder symbol,
                ' so no upgrade should be necessary except the MetaData driven architecture needs to record the 
                ' real name instead of just ? symbol.

                For paramCounter = 0 To (_Parameters.Count - 1)
                    paramItem = _Parameters.Item(paramCounter)

                    .Append(paramItem.SQLParameterName)
                    .Append(" = ")
                    ' Nothing, DBNull or an empty string becomes Null, so an empty string cannot be
                    ' passed as a value. Other values are quoted, with embedded single quotes
                    ' doubled: O'Brien becomes 'O''Brien'.
                    If ((paramItem.ParameterValue Is Nothing)) OrElse (paramItem.ParameterValue.ToString.Length = 0) Then
                        .Append("Null")
                    Else
                        .Append("'")
                        .Append(paramItem.ParameterValue.ToString.Replace("'", "''"))
                        .Append("'")
                    End If

                    If (paramCounter < (_Parameters.Count - 1)) Then
                        .Append(",")
                    End If
                    .Append(Environment.NewLine)
                    .Append(MyBase.InsertTabs(0))
                Next paramCounter

            End With

            Return sb_Params.ToString
        End Function

#End Region

    End Class

End Namespace
