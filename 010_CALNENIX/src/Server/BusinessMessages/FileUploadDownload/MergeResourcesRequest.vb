' Passes the merge input as a single DataTable, alongside the inherited access token.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class MergeResourcesRequest
        Inherits MessageWithAccessToken

        Public Property MergeData As DataTable

    End Class
End Namespace
