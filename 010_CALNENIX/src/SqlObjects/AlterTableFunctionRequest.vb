' Produces an ALTER for a table-valued function from the create-table-function request. The
' constructors forward unchanged, and the inherited WriteDeclarationAndBody supplies the statement
' after the keyword.
Namespace SqlObjects
    <Serializable()>
    Public Class AlterTableFunctionRequest
        Inherits CreateTableFunctionRequest
        Implements IAlterTableFunctionRequest
        Implements IDDLRequest


#Region "  Shared Data, Methods, and Code"

        Protected Sub New()
            MyBase.New()
            ' For serialization purposes only
        End Sub

        Public Sub New(ByVal Name As String, ByVal FunctionName As String, Optional ByVal FunctionAttributes As FunctionAttributes = CALNENIX.SqlObjects.FunctionAttributes.NONE)
            MyBase.New(Name, FunctionName, FunctionAttributes)
        End Sub

        ''' <summary>
        ''' Accepts an existing Function object instead of a name; the attributes default to NONE
        ''' and are passed through.
        ''' </summary>
        Public Sub New(ByVal Name As String,
                       ByVal [Function] As [Function],
                       Optional ByVal FunctionAttributes As FunctionAttributes = CALNENIX.SqlObjects.FunctionAttributes.NONE)
            MyBase.New(Name, [Function], FunctionAttributes)
        End Sub
        ''' <summary>
        ''' Forms the DDL to alter the table function
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Function BuildSQL() As String
            ' Only the leading ALTER comes from this class; the rest is the inherited declaration
            ' and body.
            Return "ALTER " + WriteDeclarationAndBody()
        End Function 'BuildSQL method

#End Region


    End Class
End Namespace
