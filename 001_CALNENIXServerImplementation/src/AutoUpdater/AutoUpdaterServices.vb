' Resolves, for one seat, the snapshot descriptor and the resource discovery strategy that the
' download and synchronize consumers pass on to their resource code. The seat's server config XML
' names the strategy's assembly and class. The instance is created through
' InstantiateClassInstance, which is also given the configured AutoUpdater.StorageRootFolder
' value.
Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Common
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security
Imports CALNENIX.[Shared]
Imports CALNENIX.Server.ResourceStorage
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

Namespace AutoUpdater
    Friend NotInheritable Class AutoUpdaterServices

        ''' <summary>
        ''' The private constructor means the class is used only through its shared method.
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Public Shared Sub GetResourceDiscoveryStrategy(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation, ByRef snapshotDescriptor As SnapshotDescriptor, ByRef resourceDiscoveryStrategy As IResourceDiscoveryStrategy)
            Dim document As XmlDocument
            Dim assemblyName As String
            Dim className As String
            Dim fullRelativeUri As String
            document = InstallationDatabase.InstallationInfoHelper.GetServerConfig(seatInformation)
            fullRelativeUri = InstallationDatabase.InstallationInfoHelper.GetFullRelativeUri(seatInformation)
            snapshotDescriptor = New SnapshotDescriptor(fullRelativeUri)
            ' LastChild is the document's last top-level node, and it must hold an AutoUpdater
            ' element with both attributes. If either attribute is missing, SelectSingleNode
            ' returns Nothing and reading Value throws NullReferenceException.
            assemblyName = document.LastChild.SelectSingleNode("./AutoUpdater/@ResourceDiscoveryStrategyAssembly").Value
            className = document.LastChild.SelectSingleNode("./AutoUpdater/@ResourceDiscoveryStrategyClassName").Value
            Dim StorageRootFolder As String = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("AutoUpdater.StorageRootFolder")
            resourceDiscoveryStrategy = CType(Algorithms.GeneralUtilityFunctions.InstantiateClassInstance(assemblyName, className, StorageRootFolder), IResourceDiscoveryStrategy)
        End Sub
    End Class
End Namespace
