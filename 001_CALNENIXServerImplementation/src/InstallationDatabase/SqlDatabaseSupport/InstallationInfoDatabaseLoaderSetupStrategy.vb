Imports CALNENIX.Server.Implementation.InstallationDatabase

Namespace InstallationDatabase.SqlDatabaseSupport

    ''' <summary>
    ''' The services are kept in shared fields, so they live as long as the process.
    ''' </summary>
    Public Class InstallationInfoDatabaseLoaderSetupStrategy : Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

#Region " SERVICES "
        '*** Configuration information auto-updating service
        Private Shared _InstallationInfoAutoUpdatingService As CALNENIX.Server.Implementation.InstallationDatabase.SqlDatabaseSupport.InstallationInfoAutoUpdatingService
        Public Shared ReadOnly Property InstallationInfoAutoUpdatingService As CALNENIX.Server.Implementation.InstallationDatabase.SqlDatabaseSupport.InstallationInfoAutoUpdatingService
            Get

                Return _InstallationInfoAutoUpdatingService

            End Get
        End Property

        '*** Salt replenishing service
        Private Shared _SaltReplenishingService As CALNENIX.Server.Implementation.InstallationDatabase.SqlDatabaseSupport.SaltReplenishingService
        Public Shared ReadOnly Property SaltReplenishingService As CALNENIX.Server.Implementation.InstallationDatabase.SqlDatabaseSupport.SaltReplenishingService
            Get

                Return _SaltReplenishingService

            End Get
        End Property

#End Region

        ''' <summary>
        ''' Order matters. The loader must be set before the updating service, whose constructor
        ''' loads. Salt creation reads environment rows from that first load. The final reload then
        ''' picks up the salts just written, which the first load could not contain.
        ''' </summary>
        Public Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
            '*** Assign the installation database data provider.
            GlobalInstallationInfoLoadingStrategyContainer.InstallationInfoLoader = New InstallationInfoDatabaseLoader()

            '*** This service initializes the upgrade strategy container.
            _InstallationInfoAutoUpdatingService = New InstallationInfoAutoUpdatingService()

            '*** This service generates and persists new salts.
            '*** Do not delete this assignment or the service will never be instantiated, and the salt will never be created.
            _SaltReplenishingService = New SaltReplenishingService()

            '*** First time, we need to load the information from the database.
            _InstallationInfoAutoUpdatingService.UpdateInstallationInfoInformation(Nothing)
        End Sub
    End Class

End Namespace
