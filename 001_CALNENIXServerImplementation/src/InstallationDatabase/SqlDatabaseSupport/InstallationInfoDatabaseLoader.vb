' Loads the installation dataset from the SQL database named by the
' InstallationDatabase.DatabaseConnectionString setting and hands the actual reading to
' InstallationInfoDatabaseServices.LoadDatabaseInfo. Every failure, including a missing setting,
' is logged under the infrastructure category and rethrown as
' InstallationInfoUnavailableException, carrying the original exception and its message.
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase
Imports CALNENIX.Diagnostics

Namespace InstallationDatabase.SqlDatabaseSupport

    Public Class InstallationInfoDatabaseLoader : Implements IInstallationInfoLoader

        Public Function Load() As DataSet_Installation Implements IInstallationInfoLoader.Load
            Try
                Dim connectionString As String = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue( _
                    "InstallationDatabase.DatabaseConnectionString")
                ' A Nothing value is turned into an explicit error here; an empty string goes on
                ' to the database layer.
                If connectionString Is Nothing Then
                    Throw New ApplicationException("The connection string to the installation database is not specified in the configuration settings. Please specify InstallationDatabase.DatabaseConnectionString.")
                End If

                '*** Load and return the reference to the database information
                Return InstallationInfoDatabaseServices.LoadDatabaseInfo(connectionString)
            Catch exception As Exception
                DiagnosticsServices.DiagnosticsLogging.Error(DiagnosticsEventCategory.Infrastructure, exception, _
                                         "Installation info cannot be loaded from the database.")

                ' UpdateInstallationInfoInformation assigns the result only after Load returns, so
                ' this exception leaves the previously loaded dataset in the global container.
                Throw New InstallationInfoUnavailableException(exception, _
                                                               "Installation info cannot be loaded from the database: {0}.", _
                                                               exception.Message)
            End Try
        End Function

    End Class

End Namespace
