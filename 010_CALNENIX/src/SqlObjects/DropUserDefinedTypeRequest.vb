' Drops a user-defined type by executing the sp_droptype system procedure with the type's name
' passed as a string argument, rather than by issuing a DROP statement.
Imports System.Text

Namespace SqlObjects
''' <summary>
''' Drops a User Defined Type
''' </summary>
<Serializable()> _
Public Class DropUserDefinedTypeRequest
    Inherits BaseRequest
    Implements IDropUserDefinedTypeRequest, IDDLRequest


#Region "Constructors"
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Leaves UserDefinedType unset; BuildSQL reads its Name and fails until it is assigned.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        MyBase.New(Name)
    End Sub

    Public Sub New(ByVal Name As String, ByVal UserDefinedTypeName As String)
        MyBase.New(Name)
        Me.UserDefinedType = New UserDefinedType(UserDefinedTypeName)
    End Sub

    Public Sub New(ByVal Name As String, ByVal UserDefinedType As IUserDefinedType)
        MyBase.New(Name)
        Me.UserDefinedType = UserDefinedType
    End Sub

#End Region

#Region "Implementation"

    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder
        sb.Append("EXEC sp_droptype '")
        ' Each single quote in the name is doubled so that the whole name stays one T-SQL string
        ' literal: a type named O'Brien becomes EXEC sp_droptype 'O''Brien'.
        sb.Append(Replace(Me.UserDefinedType.Name, "'", "''"))
        sb.Append("'")

        Return sb.ToString()
    End Function

    Private _val_UserDefinedType As IUserDefinedType

    ''' <summary>
    ''' The User Defined Type To drop.
    ''' </summary>
    Public Property UserDefinedType() As IUserDefinedType Implements IDropUserDefinedTypeRequest.UserDefinedType
        Get
            Return _val_UserDefinedType
        End Get
        Set(ByVal value As IUserDefinedType)
            _val_UserDefinedType = value
        End Set
    End Property

#End Region

End Class
End Namespace
