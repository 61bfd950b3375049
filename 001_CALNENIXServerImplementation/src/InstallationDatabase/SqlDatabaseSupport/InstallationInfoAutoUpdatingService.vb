Imports CALNENIX.Server.Implementation.InstallationDatabase

Namespace InstallationDatabase.SqlDatabaseSupport

    Public Class InstallationInfoAutoUpdatingService

        ''' <summary>
        ''' Construction performs a full load, so a loader must already be assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            '*** Update the installation information
            UpdateInstallationInfoInformation(Nothing)
        End Sub

        ''' <summary>
        ''' The signature fits a TimerCallback. The whole dataset is replaced, never merged.
        ''' </summary>
        Public Sub UpdateInstallationInfoInformation(state As Object)
            '*** Load the information using the current loading strategy
            GlobalInstallationInfoContainer.Instance.DataSet_Installation = GlobalInstallationInfoLoadingStrategyContainer.InstallationInfoLoader.Load()
        End Sub

    End Class

End Namespace
