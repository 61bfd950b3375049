' Reports whether a password change succeeded through a flag that only the constructor sets, so it
' cannot change afterwards.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class ChangePasswordResponse
        Inherits MessageWithAccessToken

        Public ReadOnly Property Success As Boolean
        Public Sub New(Success As Boolean)
            _Success = Success
        End Sub

    End Class

End Namespace
