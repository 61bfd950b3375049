' Produces an ALTER for a stored procedure by taking the text the base stored-procedure request
' builds and putting ALTER in front. The constructors only forward the name, the procedure or its
' name, and the attributes, which default to NONE.
Namespace SqlObjects
    <Serializable()>
    Public Class AlterStoredProcedureRequest
        Inherits StoredProcedureDDLRequest
        Implements IAlterStoredProcedureRequest
        Implements IDDLRequest


#Region "  Shared Data, Methods and Code"

        ''' <summary>
        ''' Parameterless path used for serialization; it leaves all procedure data to the base
        ''' defaults.
        ''' </summary>
        Protected Sub New()

            ' For Serialization purpose only
            MyBase.New()
        End Sub
        Public Sub New(Name As String)

            MyBase.New(Name)

        End Sub
        Public Sub New(ByVal Name As String, ProcedureName As String,
                       Optional StoredProcedureAttributes As StoredProcedureAttributes = CALNENIX.SqlObjects.StoredProcedureAttributes.NONE _
                       )
            MyBase.New(Name, ProcedureName, StoredProcedureAttributes)
        End Sub
        Public Sub New(ByVal Name As String, StoredProcedure As StoredProcedure,
                       Optional StoredProcedureAttributes As StoredProcedureAttributes = CALNENIX.SqlObjects.StoredProcedureAttributes.NONE _
                       )
            MyBase.New(Name, StoredProcedure, StoredProcedureAttributes)
        End Sub
        ''' <summary>
        ''' Forms the DDL to alter the stored procedure
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Function BuildSQL() As String
            ' Unlike the function alter requests, this calls the base's whole BuildSQL rather than
            ' WriteDeclarationAndBody, so ALTER precedes whatever that method returns.
            Return "ALTER " & MyBase.BuildSQL()
        End Function 'BuildSQL Method

#End Region 'Class Methods

    End Class 'AlterStoredProcedureRequest

End Namespace
