' Holds the state shared by statements that create or alter a function: the target function,
' flag-style attributes and an ordered list of parameter definitions, for subclasses of this
' abstract base. Two shared helpers render parts of such a statement from any IFunctionDDLRequest.
' WriteFunctionClause emits the name and the parenthesised parameters, and WriteWithClause emits
' the optional WITH options. Both write line breaks and indentation through a TabHelper that the
' caller passes in. The caller's current indent level therefore decides where these parts sit, and
' WriteFunctionClause raises that level only while it writes the parameters.
Imports System.Text

Namespace SqlObjects
''' <summary>
''' A Base DDL Request that creates or alters Functions
''' </summary>
<Serializable()> _
Public MustInherit Class FunctionDDLRequest
    Inherits BaseRequest
    Implements IFunctionDDLRequest, IDDLRequest


#Region "Constructors"
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Attributes default to NONE, which makes WriteWithClause return an empty string.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal FunctionName As String, Optional ByVal FunctionAttributes As FunctionAttributes = FunctionAttributes.NONE)
        MyBase.New(Name)
        Me.Function = New [Function](FunctionName)
        Me.FunctionAttributes = FunctionAttributes
    End Sub

    Public Sub New(ByVal Name As String, ByVal [Function] As [Function], Optional ByVal FunctionAttributes As FunctionAttributes = FunctionAttributes.NONE)
        MyBase.New(Name)
        Me.Function = [Function]
        Me.FunctionAttributes = FunctionAttributes
    End Sub


#End Region

#Region "Implementation"

    ''' <summary>
    ''' Writes the With Clause
    ''' </summary>
    ''' <param name="functionDDLRequest">The Function DDL Request</param>
    ''' <param name="tabHelper">The Tab Helper</param>
    Friend Shared Function WriteWithClause(ByVal functionDDLRequest As IFunctionDDLRequest, ByVal tabHelper As TabHelper) As String
        ' Tracks whether WITH has been written yet, so only the first option gets the keyword and
        ' any later one gets a comma.
        Dim sb As New StringBuilder
        Dim isFirstRow As Boolean = True

        ' Tests individual bits so that combined flags are handled: with both set the output is a
        ' new line, the tabs, then "WITH ENCRYPTION, SCHEMABINDING".
        If ((functionDDLRequest.FunctionAttributes And FunctionAttributes.ENCRYPTION) = FunctionAttributes.ENCRYPTION) Then
            sb.Append(Environment.NewLine)
            sb.Append(tabHelper.GetTabs())
            sb.Append("WITH ")
            sb.Append("ENCRYPTION")
            isFirstRow = False
        End If

        ' With only SCHEMABINDING set, isFirstRow is still True, so this branch writes the new
        ' line and WITH itself.
        If ((functionDDLRequest.FunctionAttributes And FunctionAttributes.SCHEMABINDING) = FunctionAttributes.SCHEMABINDING) Then
            If isFirstRow Then
                sb.Append(Environment.NewLine)
                sb.Append(tabHelper.GetTabs())
                sb.Append("WITH ")
            Else
                sb.Append(", ")
            End If
            sb.Append("SCHEMABINDING")
            isFirstRow = False
        End If

        Return sb.ToString()


    End Function
    ''' <summary>
    ''' Write the FUNCTION clause
    ''' </summary>
    ''' <param name="functionDDLRequest">The Function DDL Request</param>
    ''' <param name="tabHelper">The Tab Helper</param>
    Friend Shared Function WriteFunctionClause(ByVal functionDDLRequest As IFunctionDDLRequest, ByVal tabHelper As TabHelper) As String
        ' Returns "FUNCTION name ()" with nothing between the parentheses when there are no
        ' parameters.
        Dim sb As New StringBuilder
        sb.Append("FUNCTION ")
        sb.Append(functionDDLRequest.Function.Name)

        sb.Append(" (")
        If (functionDDLRequest.ParameterDefinitions.Count > 0) Then
            ' Parameters sit one level deeper than the caller's current indent, each on its own
            ' line.
            tabHelper.Indent()
            Dim firstParameter As Boolean = True
            For Each parameterDefinition As IStoredProcedureParameterDefinition In functionDDLRequest.ParameterDefinitions
                sb.Append(Environment.NewLine)
                sb.Append(tabHelper.GetTabs())
                ' Every parameter after the first starts with a comma, so for parameters a and b
                ' the lines read "a" then ", b".
                If Not firstParameter Then
                    sb.Append(", ")
                End If
                firstParameter = False
                sb.Append(parameterDefinition.ToString())
            Next
            ' Restores the caller's level before the closing parenthesis, which goes on its own
            ' line at the original indentation; the TabHelper is shared with the caller, so
            ' skipping this would shift everything written after it.
            tabHelper.Unindent()
            sb.Append(Environment.NewLine)
            sb.Append(tabHelper.GetTabs())
        End If
        sb.Append(")")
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
    Public Property FunctionAttributes() As FunctionAttributes Implements IFunctionDDLRequest.FunctionAttributes
        Get
            Return _val_FunctionAttributes
        End Get
        Set(ByVal value As FunctionAttributes)
            _val_FunctionAttributes = value
        End Set
    End Property

    ''' <summary>
    ''' Created together with each instance and exposed read-only, so callers add definitions to
    ''' this list rather than replacing it, and their order is the order WriteFunctionClause prints.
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
