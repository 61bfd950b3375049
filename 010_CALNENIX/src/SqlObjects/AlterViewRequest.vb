' Builds an ALTER statement for a view by reusing ViewDDLRequest's BuildSQL; every constructor
' sets IsBeingCreated to False.
Namespace SqlObjects

    <Serializable>
    Public Class AlterViewRequest
        Inherits ViewDDLRequest
        Implements IAlterViewRequest

        Protected Sub New()
            MyBase.New()
            MyBase.IsBeingCreated = False
        End Sub

        Public Sub New(Name As String)

            MyBase.New(Name)
            MyBase.IsBeingCreated = False

        End Sub

        ''' <summary>
        ''' Wraps ViewName in a new View; ViewAttributes defaults to NONE when omitted.
        ''' </summary>
        Public Sub New(Name As String, ViewName As String, Optional ViewAttributes As ViewAttributes = CALNENIX.SqlObjects.ViewAttributes.NONE)
            MyBase.New(Name)
            Me.View = New View(ViewName)
            Me.ViewAttributes = ViewAttributes
            MyBase.IsBeingCreated = False
        End Sub

        Public Sub New(Name As String, View As IView, Optional ViewAttributes As ViewAttributes = CALNENIX.SqlObjects.ViewAttributes.NONE)
            MyBase.New(Name)
            Me.View = View
            Me.ViewAttributes = ViewAttributes
            MyBase.IsBeingCreated = False
        End Sub

        Protected Overrides Function BuildSQL() As String
            ' Joins "ALTER" to the base output with no separator, so every character after ALTER
            ' comes from the base class.
            Return "ALTER" & MyBase.BuildSQL()
        End Function


    End Class

End Namespace
