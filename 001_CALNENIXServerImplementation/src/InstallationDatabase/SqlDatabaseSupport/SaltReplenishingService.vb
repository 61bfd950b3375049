' Creates salts once at construction through the SaltReplenishingStrategy singleton. When the
' InstallationDatabase.SaltReplenishingInterval setting has a value, it then schedules the same
' method on a timer service manager.
Namespace InstallationDatabase.SqlDatabaseSupport

    Public Class SaltReplenishingService

        Public Sub New()
            MyBase.New()

            '*** Create new salt information.
            CALNENIX.Server.Implementation.InstallationDatabase.SqlDatabaseSupport.SaltReplenishingStrategy.Instance. _
                CreateNewAndRemoveExpired(Nothing)

            '*** Repeat at the interval (milliseconds) of the setting, when there is one.
            Dim interval As String = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("InstallationDatabase.SaltReplenishingInterval")
            ' A missing or empty setting means only the one initial run; a non-numeric value makes
            ' CInt throw from the constructor.
            If Not String.IsNullOrEmpty(interval) Then
                _ServiceManager = New CALNENIX.ExecutionEnvironment.TimerBasedServicing.TimerBasedServiceManager("SaltReplenishingService", Nothing, AddressOf SaltReplenishingStrategy.Instance.CreateNewAndRemoveExpired, CInt(interval))
            End If
        End Sub

        Private _ServiceManager As CALNENIX.ExecutionEnvironment.TimerBasedServicing.TimerBasedServiceManager

    End Class

End Namespace
