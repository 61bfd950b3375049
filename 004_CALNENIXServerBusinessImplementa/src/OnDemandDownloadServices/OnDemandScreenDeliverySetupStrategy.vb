' Registers a single OnDemandScreenDownloadRequestConsumer with the dictionary-based dispatcher,
' keyed by the full name of OnDemandScreenDownloadRequest, so that every such message is routed to
' that instance.
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.BusinessMessages

Namespace OnDemandDownloadServices
<Serializable>
Public Class OnDemandScreenDeliverySetupStrategy
	Implements IEnvironmentSetupStrategy

#Region "IEnvironmentSetupStrategy Members"

    Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
        Dim ScreenDeliveryRequestConsumer As New OnDemandScreenDownloadRequestConsumer

        DictionaryBasedMessageDispatchingStrategy.Instance.Associate(ScreenDeliveryRequestConsumer, GetType(OnDemandScreens.OnDemandScreenDownloadRequest).FullName)

    End Sub

#End Region

End Class
End Namespace
