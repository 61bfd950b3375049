Namespace SqlObjects
''' <summary>
''' A Stored Procedure Reference
''' </summary>
<Serializable()> _
Public Class StoredProcedure
    Inherits BaseSQLObject
    Implements IStoredProcedure


#Region "Constructors"
    Protected Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Create a new Stored Procedure Reference
    ''' </summary>
    ''' <param name="ProcedureName">The name of the stored procedure</param>
    Public Sub New(ByVal ProcedureName As String)
        ' Only the name is kept. Parameters, attributes and body belong to the DDL request.
        Me.Name = ProcedureName
    End Sub
#End Region

End Class
End Namespace
