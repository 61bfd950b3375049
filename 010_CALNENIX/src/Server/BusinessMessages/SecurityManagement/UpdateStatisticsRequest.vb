' Carries a login's logout time and a user data string, each paired with a flag that states
' whether to update it. Both flags default to False.
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class UpdateStatisticsRequest
        Inherits MessageWithAccessToken

        Public Property Login As String
        Public Property LogoutTime As DateTime
        Public Property UpdateLogoutTimeFlag As Boolean
        Public Property UpdateUserDataFlag As Boolean
        Public Property UserData As String

    End Class

End Namespace
