' Requests copying a resource from a source relative name and type to a target name and type.
' TargetOverwrite states whether an existing target may be replaced.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class CopyResourceRequest
        Inherits MessageWithAccessToken

        Public Property TargetResourceType As UploadResourceType
        Public Property TargetFullRelativeName As String
        Public Property TargetOverwrite As Boolean
        Public Property SourceResourceType As UploadResourceType
        Public Property SourceFullRelativeName As String
    End Class

End Namespace
