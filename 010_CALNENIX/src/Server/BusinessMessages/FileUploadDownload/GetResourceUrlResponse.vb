' Serializable response message that adds a resource URL string to the members it inherits from
' MessageWithAccessToken.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class GetResourceUrlResponse
        Inherits MessageWithAccessToken

        Public Property ResourceUrl As String
    End Class
End Namespace
