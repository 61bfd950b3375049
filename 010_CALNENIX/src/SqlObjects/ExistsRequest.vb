' Turns a select request into an existence probe by replacing the select list with Top 1 NULL, so
' any returned row means a match.
Namespace SqlObjects

    <Serializable()>
    Public Class ExistsRequest
        Inherits SelectRequest

        Protected Sub New()
            MyBase.New()
        End Sub

        Public Sub New(Name As String)
            MyBase.New(Name)
        End Sub

        Protected Overrides Function BuildSelectClause() As String
            Return "Select Top 1 NULL "
        End Function

    End Class

End Namespace
