' Builds a DROP VIEW statement for one view, taken as an IView or created from a view name. The
' view's Name is written into the statement exactly as stored.
Imports System.Text

Namespace SqlObjects
''' <summary>
''' Drops a View
''' </summary>
<Serializable()> _
Public Class DropViewRequest
    Inherits BaseRequest
    Implements IDropViewRequest, IDDLRequest


#Region "Constructors"
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Leaves View unset, so it must be assigned before BuildSQL runs.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        MyBase.New(Name)
    End Sub

    Public Sub New(ByVal Name As String, ByVal ViewName As String)
        MyBase.New(Name)
        Me.View = New View(ViewName)
    End Sub

    Public Sub New(ByVal Name As String, ByVal View As IView)
        MyBase.New(Name)
        Me.View = View
    End Sub

#End Region

#Region "Implementation"

    ''' <summary>
    ''' For a view named dbo.ActiveUsers this returns "DROP VIEW dbo.ActiveUsers"; an unset View
    ''' throws when its Name is read.
    ''' </summary>
    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder
        sb.Append("DROP VIEW ")
        sb.Append(Me.View.Name)

        Return sb.ToString()
    End Function

    Private _val_View As IView

    ''' <summary>
    ''' The View to drop.
    ''' </summary>
    Public Property View() As IView Implements IDropViewRequest.View
        Get
            Return _val_View
        End Get
        Set(ByVal value As IView)
            _val_View = value
        End Set
    End Property


#End Region

End Class
End Namespace
