Imports System.Text

Namespace SqlObjects
''' <summary>
''' Create a New Stored Procedure
''' </summary>
<Serializable()> _
Public Class CreateStoredProcedureRequest
    Inherits StoredProcedureDDLRequest
    Implements ICreateStoredProcedureRequest, IDDLRequest


#Region "Constructors"
    Protected Sub New()
        'Serialization
    End Sub

    ''' <summary>
    ''' Build a Create Stored Procedure Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <remarks>
    ''' You should use this constructor if you are using the [CalnenixBase] object 
    ''' and setting the Data Module manually as it requires a name to ensure uniqueness
    ''' in the Data Module
    ''' </remarks>
    Public Sub New(ByVal Name As String)
        ' This constructor leaves StoredProcedure unset. It must be assigned before BuildSQL runs,
        ' because the base reads its Name.
        MyBase.New(Name)
    End Sub

    ''' <summary>
    ''' Type a Create Stored Procedure Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <param name="ProcedureName">The name of the stored procedure</param>
    Public Sub New(ByVal Name As String, _
                   ByVal ProcedureName As String, _
                   Optional ByVal StoredProcedureAttributes As StoredProcedureAttributes = StoredProcedureAttributes.NONE)
        MyBase.new(Name, ProcedureName, StoredProcedureAttributes)
    End Sub

    ''' <summary>
    ''' Type a Create Stored Procedure Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <param name="StoredProcedure">A Stored Procedure object defining the Stored Procedure</param>
    Public Sub New(ByVal Name As String, _
                   ByVal StoredProcedure As StoredProcedure, _
                   Optional ByVal StoredProcedureAttributes As StoredProcedureAttributes = StoredProcedureAttributes.NONE)
        MyBase.New(Name, Storedprocedure, StoredProcedureAttributes)
    End Sub

#End Region

#Region "Implementation"

    ''' <summary>
    ''' The base writes "PROCEDURE name", the parameters, the options, AS and the body. Only the
    ''' CREATE keyword is added here, with a trailing space because the base output starts directly
    ''' with PROCEDURE.
    ''' </summary>
    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder()
        sb.Append("CREATE ")
        sb.Append(MyBase.BuildSQL())

        Return sb.ToString()
    End Function

#End Region

End Class
End Namespace
