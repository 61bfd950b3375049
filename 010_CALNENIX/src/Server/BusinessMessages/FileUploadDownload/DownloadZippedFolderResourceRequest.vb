' Describes a folder of one resource type that is to be returned zipped, with a compression level
' and a string-to-string map of file names.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class DownloadZippedFolderResourceRequest
        Inherits MessageWithAccessToken

        Public Property CompressionLevel As Integer
        Public Property FileNames As Generic.IDictionary(Of String, String)
        Public Property FolderName As String
        Public Property ResourceType As UploadResourceType
    End Class
End Namespace
