Imports System.Text

Namespace SqlObjects
''' <summary>
''' Drops a table
''' </summary>
<Serializable()> _
Public Class DropTableRequest
    Inherits BaseRequest
    Implements IDropTableRequest, IDDLRequest


#Region "Constructors"
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Build a Drop Table Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <remarks>
    ''' You should use this constructor if you are using the [CalnenixBase] object 
    ''' and setting the Data Module manually as it requires a name to ensure uniqueness
    ''' in the Data Module
    ''' </remarks>
    Public Sub New(ByVal Name As String)
        ' This constructor leaves Table unset. It must be assigned before BuildSQL runs, because
        ' Table.Name is read there.
        MyBase.New(Name)
    End Sub

    Public Sub New(ByVal Name As String, ByVal TableName As String)
        MyBase.New(Name)
        ' Wraps the bare name in a new Table reference.
        Me.Table = New Table(TableName)
    End Sub

    Public Sub New(ByVal Name As String, ByVal Table As ITable)
        MyBase.New(Name)
        Me.Table = Table


    End Sub

#End Region

#Region "Implementation"

    ''' <summary>
    ''' Produces "DROP TABLE name", with the name appended as given. No existence check is written.
    ''' </summary>
    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder()
        sb.Append("DROP TABLE ")
        sb.Append(Me.Table.Name)

        Return sb.ToString()
    End Function

    Private _val_Table As ITable

    ''' <summary>
    ''' The Table to drop.
    ''' </summary>
    Public Property Table As ITable Implements IDropTableRequest.Table
        Get
            Return _val_Table
        End Get
        Set(ByVal value As ITable)
            _val_Table = value
        End Set
    End Property


#End Region

End Class
End Namespace
