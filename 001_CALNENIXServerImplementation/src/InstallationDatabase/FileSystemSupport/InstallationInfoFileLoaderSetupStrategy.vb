' Sets up file-based loading from an XML setup node. The text of its path child becomes the name
' list of a new InstallationInfoFileLoader, which is registered globally and loaded at once, so a
' missing file makes setup fail.
Imports System.Xml

Namespace InstallationDatabase.FileSystemSupport

    Public Class InstallationInfoFileLoaderSetupStrategy : Implements CALNENIX.ExecutionEnvironment.IConfigurableSetupStrategy

        Public Sub SetUp(xmlNode As XmlNode) Implements ExecutionEnvironment.IConfigurableSetupStrategy.SetUp
            InstallationDatabase.GlobalInstallationInfoLoadingStrategyContainer.InstallationInfoLoader = New InstallationInfoFileLoader( _
                xmlNode.SelectSingleNode("./path").InnerText)
            GlobalInstallationInfoContainer.Instance.DataSet_Installation = InstallationDatabase. _
                GlobalInstallationInfoLoadingStrategyContainer.InstallationInfoLoader.Load()
        End Sub

    End Class

End Namespace
