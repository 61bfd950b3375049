' Registers the four auto-updater message consumers with the shared dictionary-based dispatcher,
' each keyed by the full type name of the request it handles. This must run before any of these
' requests arrive, and each consumer's cast of its incoming message relies on this one-to-one
' mapping between request type and consumer.
Imports System.Xml
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages

Namespace AutoUpdater
    Public Class AutoUpdaterServicesSetupStrategy
        Implements IConfigurableSetupStrategy

        Public Sub SetUp(ByVal xmlNode As XmlNode) Implements ExecutionEnvironment.IConfigurableSetupStrategy.SetUp
            Dim applicationListRequestConsumer As ApplicationListRequestConsumer
            Dim listAlwaysDeliveredResourcesRequestConsumer As ListAlwaysDeliveredResourcesRequestConsumer
            Dim downloadResourceRequestConsumer As DownloadResourceRequestConsumer

            'SET UP THE MESSAGE PROCESSORS RESPONSIBLE FOR VARIOUS RESOURCE MANAGEMENT MESSAGES
            applicationListRequestConsumer = New ApplicationListRequestConsumer
            ' The key is the request's full type name, so renaming or moving a request class
            ' changes the key registered here.
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(applicationListRequestConsumer, GetType(ApplicationListRequest).FullName)

            listAlwaysDeliveredResourcesRequestConsumer = New ListAlwaysDeliveredResourcesRequestConsumer
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(listAlwaysDeliveredResourcesRequestConsumer, GetType(ListAlwaysDeliveredResourcesRequest).FullName)

            downloadResourceRequestConsumer = New DownloadResourceRequestConsumer
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(downloadResourceRequestConsumer, GetType(DownloadResourceRequest).FullName)

            ' The synchronize consumer is created inline; like the others it has no fields, so the
            ' one registered instance serves every request.
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(New SynchronizeResourceRequestConsumer, GetType(SynchronizeResourceRequest).FullName)

        End Sub
    End Class
End Namespace
