' Turns the create-multistatement-function request into an ALTER request: every constructor
' forwards its arguments unchanged to the create request, and only BuildSQL differs. The
' declaration and body are written by the inherited WriteDeclarationAndBody, so this class decides
' nothing but the leading keyword.
Namespace SqlObjects
    <Serializable()>
    Public Class AlterMultistatementFunctionRequest
        Inherits CreateMultistatementFunctionRequest
        Implements IAlterMultistatementFunctionRequest
        Implements IDDLRequest


#Region "  Shared Data, Methods, and Code"

        Protected Sub New()
            MyBase.New()
            ' Serializable Purposes only


        End Sub

        Public Sub New(ByVal Name As String, ByVal FunctionName As String, VariableName As String, Optional ByVal FunctionAttributes As FunctionAttributes = CALNENIX.SqlObjects.FunctionAttributes.NONE)
            MyBase.New(Name, FunctionName, VariableName, FunctionAttributes)
        End Sub

        Public Sub New(ByVal Name As String,
                       ByVal [Function] As [Function], VariableName As String,
                       Optional ByVal FunctionAttributes As FunctionAttributes = CALNENIX.SqlObjects.FunctionAttributes.NONE)
            MyBase.New(Name, [Function], VariableName, FunctionAttributes)
        End Sub
        ''' <summary>
        ''' Forms the DDL to alter the multi-statement function
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Function BuildSQL() As String
            ' The output is the inherited declaration-and-body text with ALTER in front, so any
            ' change to how that text begins changes this statement too.
            Return "ALTER " + WriteDeclarationAndBody()
        End Function

#End Region

    End Class
End Namespace
