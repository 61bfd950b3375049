' A view reference built on Table: its constructors pass the view name, and optionally an alias,
' straight to Table's constructors, so a View can be used where a Table is expected.
Namespace SqlObjects
''' <summary>
''' A View Reference
''' </summary>
<Serializable()> _
Public Class View
    Inherits Table
    Implements IView


#Region "Constructors"

    Protected Sub New()
        MyBase.new()
    End Sub

    Public Sub New(ByVal ViewName As String)
        MyBase.New(ViewName)
    End Sub

    Public Sub New(ByVal ViewName As String, ByVal [Alias] As String)
        MyBase.New(ViewName, [Alias])
    End Sub


#End Region

End Class
End Namespace
