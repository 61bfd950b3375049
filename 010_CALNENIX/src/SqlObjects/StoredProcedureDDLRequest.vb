' Renders a stored procedure definition without its leading verb: PROCEDURE, the name, the
' parameter list, any WITH options, then AS and the raw Body text. CreateStoredProcedureRequest
' puts "CREATE " in front of this output. The procedure reference, attribute flags, parameters and
' body are separate properties that callers fill before BuildSQL runs. The parameter collection is
' created with the object and is read-only as a property.
Imports System.Text

Namespace SqlObjects
''' <summary>
''' The base DDL request for creating/altering Stored Procedures
''' </summary>
<Serializable()> _
Public Class StoredProcedureDDLRequest
    Inherits BaseRequest
    Implements IStoredProcedureDDLRequest, IDDLRequest


#Region "Constructors"
    Protected Sub New()
    End Sub

    Public Sub New(ByVal Name As String)
        MyBase.New(Name)
    End Sub

    Public Sub New(ByVal Name As String, _
                   ByVal ProcedureName As String, _
                   Optional ByVal StoredProcedureAttributes As StoredProcedureAttributes = StoredProcedureAttributes.NONE)
        MyBase.New(Name)
        Me.StoredProcedure = New StoredProcedure(ProcedureName)
        Me.StoredProcedureAttributes = StoredProcedureAttributes
    End Sub

    Public Sub New(ByVal Name As String, _
                   ByVal StoredProcedure As StoredProcedure, _
                   Optional ByVal StoredProcedureAttributes As StoredProcedureAttributes = StoredProcedureAttributes.NONE)
        MyBase.New(Name)
        Me.StoredProcedure = StoredProcedure
        Me.StoredProcedureAttributes = StoredProcedureAttributes

    End Sub


#End Region

#Region "Implementation"

    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder
        sb.Append("PROCEDURE ")
        sb.Append(Me.StoredProcedure.Name)

        ' The indent brackets the parameter loop and is undone before the WITH and AS text, so the
        ' shared TabHelper ends at the depth where it started.
        Me.TabHelper.Indent()

        Dim isFirst As Boolean = True

        ' Each parameter starts on a new line, and every one after the first gets a leading comma,
        ' so the list needs no trailing-comma cleanup.
        For Each parameterDefinition As IStoredProcedureParameterDefinition In Me.ParameterDefinitions
            sb.Append(Environment.NewLine)
            sb.Append(Me.InsertTabs(0))
            If Not isFirst Then
                sb.Append(", ")
            End If
            isFirst = False
            sb.Append(parameterDefinition.ToString())
        Next

        Me.TabHelper.Unindent()

        ' Any attribute value other than NONE opens WITH on the same line as the last parameter,
        ' or on the name's line when there are no parameters; RECOMPILE is then written before
        ' ENCRYPTION.
        If StoredProcedureAttributes <> StoredProcedureAttributes.NONE Then
            sb.Append(" WITH ")
        End If
        isFirst = True

        ' Worked case: LoadOrders with one parameter @Id int and both RECOMPILE and ENCRYPTION set
        ' gives "PROCEDURE LoadOrders", then a line "@Id int WITH RECOMPILE, ENCRYPTION", then "AS
        ' " and the body on the following lines, leaving leading tabs aside.
        If ((Me.StoredProcedureAttributes And StoredProcedureAttributes.RECOMPILE) = StoredProcedureAttributes.RECOMPILE) Then
            sb.Append("RECOMPILE")
            isFirst = False
        End If
        If ((Me.StoredProcedureAttributes And StoredProcedureAttributes.ENCRYPTION) = StoredProcedureAttributes.ENCRYPTION) Then
            If Not isFirst Then sb.Append(", ")
            sb.Append("ENCRYPTION")
            isFirst = False
        End If

        sb.Append(Environment.NewLine)
        sb.Append(Me.InsertTabs(0))
        sb.Append("AS ")
        sb.Append(Environment.NewLine)
        ' Body is appended exactly as stored, with no indentation or terminator. It starts as an
        ' empty string, so an unset body leaves the statement ending after AS.
        sb.Append(Me.Body)

        Return sb.ToString()

    End Function

    Private _val_StoredProcedure As IStoredProcedure

    ''' <summary>
    ''' The Stored Procedure Definition
    ''' </summary>
    Public Property StoredProcedure() As IStoredProcedure Implements IStoredProcedureDDLRequest.StoredProcedure
        Get
            Return _val_StoredProcedure
        End Get
        Set(ByVal value As IStoredProcedure)
            _val_StoredProcedure = value
        End Set
    End Property

    Private _val_StoredProcedureAttributes As StoredProcedureAttributes

    ''' <summary>
    ''' Additional attributes associated with the stored procedure
    ''' </summary>
    Public Property StoredProcedureAttributes() As StoredProcedureAttributes Implements IStoredProcedureDDLRequest.StoredProcedureAttributes
        Get
            Return _val_StoredProcedureAttributes
        End Get
        Set(ByVal value As StoredProcedureAttributes)
            _val_StoredProcedureAttributes = value
        End Set
    End Property

    Private _val_Parameters As IStoredProcedureParameterDefinitions = New StoredProcedureParameterDefinitions

    ''' <summary>
    ''' The Parameter Definitions associated with the Stored Procedure
    ''' </summary>
    ReadOnly Property ParameterDefinitions() As IStoredProcedureParameterDefinitions Implements IStoredProcedureDDLRequest.ParameterDefinitions
        Get
            Return _val_Parameters
        End Get
    End Property

    Private _val_SqlStatement As String = String.Empty

    ''' <summary>
    ''' The Body of the Stored Procedure
    ''' </summary>
    Public Property Body() As String Implements IStoredProcedureDDLRequest.Body
        Get
            Return _val_SqlStatement
        End Get
        Set(ByVal value As String)
            _val_SqlStatement = value
        End Set
    End Property

#End Region

End Class
End Namespace
