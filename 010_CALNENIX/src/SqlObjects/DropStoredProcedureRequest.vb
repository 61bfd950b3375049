' Builds a DROP PROCEDURE statement for one stored procedure. The procedure is held as an
' IStoredProcedure that the constructors take directly or create from a procedure name.
Imports System.Text

Namespace SqlObjects
''' <summary>
''' Drops a Stored Procedure
''' </summary>
<Serializable()> _
Public Class DropStoredProcedureRequest
    Inherits BaseRequest
    Implements IDropStoredProcedureRequest, IDDLRequest

#Region "Constructors"
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Leaves StoredProcedure unset, so it must be assigned before BuildSQL reads its Name.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        MyBase.New(Name)
    End Sub

    Public Sub New(ByVal Name As String, ByVal ProcedureName As String)
        MyBase.New(Name)
        Me.StoredProcedure = New StoredProcedure(ProcedureName)
    End Sub

    Public Sub New(ByVal Name As String, ByVal StoredProcedure As StoredProcedure)
        MyBase.New(Name)
        Me.StoredProcedure = StoredProcedure
    End Sub

#End Region

#Region "Implementation"

    ''' <summary>
    ''' Writes the procedure Name as given, for example "DROP PROCEDURE dbo.LoadOrders". No brackets
    ''' or quotes are added, so a name that needs them must already contain them.
    ''' </summary>
    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder
        sb.Append("DROP PROCEDURE ")
        sb.Append(Me.StoredProcedure.Name)

        Return sb.ToString()
    End Function

    Private _val_StoredProcedure As IStoredProcedure

    ''' <summary>
    ''' The Stored Procedure to drop
    ''' </summary>
    Public Property StoredProcedure() As IStoredProcedure Implements IDropStoredProcedureRequest.StoredProcedure
        Get
            Return _val_StoredProcedure
        End Get
        Set(ByVal value As IStoredProcedure)
            _val_StoredProcedure = value
        End Set
    End Property

#End Region

End Class
End Namespace
