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

            '*** Repeat the update at the interval (milliseconds) of the setting, when there is one.
            Dim interval As String = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("InstallationDatabase.AutoUpdatingInterval")
            If Not String.IsNullOrEmpty(interval) Then
                _ServiceManager = New CALNENIX.ExecutionEnvironment.TimerBasedServicing.TimerBasedServiceManager("InstallationInfoAutoUpdatingService", Nothing, AddressOf UpdateInstallationInfoInformation, CInt(interval))
            End If
        End Sub

        Private _ServiceManager As CALNENIX.ExecutionEnvironment.TimerBasedServicing.TimerBasedServiceManager

        ''' <summary>
        ''' The signature fits a TimerCallback. The whole dataset is replaced, never merged.
        ''' </summary>
        Public Sub UpdateInstallationInfoInformation(state As Object)
            '*** Load the information using the current loading strategy
            GlobalInstallationInfoContainer.Instance.DataSet_Installation = GlobalInstallationInfoLoadingStrategyContainer.InstallationInfoLoader.Load()
        End Sub

    End Class

End Namespace
