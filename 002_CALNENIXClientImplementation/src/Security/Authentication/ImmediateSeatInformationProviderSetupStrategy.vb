' During environment setup, assigns a new ImmediateSeatInformationProvider as the global seat
' information provider, so logons take their seat data from configuration.
Imports CALNENIX.ExecutionEnvironment

Namespace Security.Authentication
	Public Class ImmediateSeatInformationProviderSetupStrategy
        Implements IEnvironmentSetupStrategy

        Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp

			GlobalSeatInformationProviderContainer.SeatInformationProvider = new ImmediateSeatInformationProvider()

		End Sub

	End Class
End Namespace
