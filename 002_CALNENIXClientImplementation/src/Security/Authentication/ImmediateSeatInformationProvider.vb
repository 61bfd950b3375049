' Supplies logon seat details and a password read directly from the global configuration settings,
' under keys prefixed "SeatInformation.". Nothing is cached: each call builds a new
' SeatInformation and reads the settings again.
Imports CALNENIX.Security.Network
Imports CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer

Namespace Security.Authentication
Public Class ImmediateSeatInformationProvider
	Implements ISeatInformationProvider

	Public Function GetSeatInformation() As SeatInformation Implements ISeatInformationProvider.GetSeatInformation

		Dim seatInfo As SeatInformation = New CALNENIX.Security.Network.SeatInformation()

		' Format "N" gives 32 hex digits with no hyphens. A new GUID is made on every call, so
		' repeated calls normally give different ClientGuid values.
		seatInfo.ClientGuid = System.Guid.NewGuid.ToString("N")
        seatInfo.AssociationName = ConfigurationSettings.GetValue("SeatInformation.AssociationName")
		seatInfo.VersionName = ConfigurationSettings.GetValue("SeatInformation.VersionName")
        seatInfo.DatabaseName = ConfigurationSettings.GetValue("SeatInformation.DatabaseName")
		seatInfo.EnvironmentName = ConfigurationSettings.GetValue("SeatInformation.EnvironmentName")
		seatInfo.AppTypeName = ConfigurationSettings.GetValue("SeatInformation.AppTypeName")
		seatInfo.Login = ConfigurationSettings.GetValue("SeatInformation.Login")

		Return seatInfo

	End Function

	''' <summary>
	''' The password is read apart from GetSeatInformation.
	''' </summary>
	Public Function GetPassword() As String Implements ISeatInformationProvider.GetPassword
        Return ConfigurationSettings.GetValue("SeatInformation.Password")
	End Function

End Class
End Namespace
