' Signals that SQL options could not be applied; it prefixes the cause's message and keeps the
' cause as the inner exception.
Namespace Server.DataAccess.SQLObjects.Options
    <Serializable()> _
    Public Class OptionsCannotBeSetException
        Inherits System.ApplicationException

        Public Sub New(ByVal reason As Exception)
            MyBase.New("The specified SQL options cannot be set. " & reason.Message, reason)
        End Sub

    End Class
End Namespace
