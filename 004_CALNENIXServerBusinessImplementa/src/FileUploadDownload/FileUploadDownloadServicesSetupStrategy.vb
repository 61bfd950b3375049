' Registers the upload, exists and merge consumers with the process-wide dictionary dispatcher,
' each keyed by the full type name of the request it handles, so incoming messages are routed by
' type name.
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload

Namespace FileUploadDownload

    ''' <summary>
    ''' Registers the file resource consumers (upload, exists, merge)
    ''' </summary>
    Public Class FileUploadDownloadServicesSetupStrategy
        Implements IEnvironmentSetupStrategy

        Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
            ' One consumer instance serves every message of its request type.
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(New UploadResourceRequestConsumer, GetType(UploadResourceRequest).FullName)
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(New ResourceExistRequestConsumer, GetType(ResourceExistRequest).FullName)
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(New MergeResourcesRequestConsumer, GetType(MergeResourcesRequest).FullName)
        End Sub

    End Class

End Namespace
