' Returns the merge result as a DataTable, plus an error message string.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class MergeResourcesResponse
        Inherits MessageWithAccessToken

        Public Property ResultData As DataTable
        Public Property ErrorMessage As String

    End Class
End Namespace
