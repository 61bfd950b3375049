' Builds a DROP FUNCTION statement that names one function. The constructors pass the request name
' to BaseRequest and keep the target as an IFunction, either the one supplied or one built from a
' bare name. BuildSQL, overridden from BaseRequest, writes that function's name after the
' keywords.
Imports System.Text

Namespace SqlObjects
''' <summary>
''' Drops a Table-Valued or Scalar Function
''' </summary>
    <Serializable()> _
        Public Class DropFunctionRequest
        Inherits BaseRequest
        Implements IDropFunctionRequest, IDDLRequest


#Region "Constructors"
        ''' <summary>
        ''' Leaves Function unset, so it must be assigned before BuildSQL runs.
        ''' </summary>
        Protected Sub New()
        End Sub

        Public Sub New(ByVal Name As String, ByVal [Function] As IFunction)
            MyBase.New(Name)
            Me.Function = [Function]
        End Sub

        Public Sub New(ByVal Name As String, ByVal FunctionName As String)
            MyBase.New(Name)
            ' Wraps the bare name in a new function object so BuildSQL can read it through Name,
            ' as it does with a supplied IFunction.
            Me.Function = New [Function](FunctionName)
        End Sub

#End Region

#Region "Implementation"

        ''' <summary>
        ''' Writes no schema prefix or terminator: for a function named GetTotals the result is
        ''' "DROP FUNCTION GetTotals".
        ''' </summary>
        Protected Overrides Function BuildSQL() As String
            Dim sb As New StringBuilder()
            sb.Append("DROP FUNCTION ")
            sb.Append(Me.Function.Name)

            Return sb.ToString()
        End Function

        Private _val_Function As IFunction

        ''' <summary>
        ''' The Function to be dropped
        ''' </summary>
        Public Property [Function]() As IFunction Implements IDropFunctionRequest.Function
            Get
                Return _val_Function
            End Get
            Set(ByVal value As IFunction)
                _val_Function = value
            End Set
        End Property

#End Region

    End Class
End Namespace
