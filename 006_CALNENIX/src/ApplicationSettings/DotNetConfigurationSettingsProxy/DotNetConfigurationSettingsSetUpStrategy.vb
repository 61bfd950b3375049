Namespace ApplicationSettings.DotNetConfigurationSettingsProxy
	''' <summary>
	''' Supports execution environment setup based on standard .NET configuration model.
	''' </summary>
	Public Class DotNetConfigurationSettingsSetupStrategy
		Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy
		''' <summary>
		''' Implements IEnvironmentSetupStrategy.SetUp method.
		''' </summary>
		Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
			' This installs a new instance over the global one. The reader consults
			' ConfigurationManager on every call and keeps no state of its own.
			GlobalConfigurationSettingsContainer.ConfigurationSettings = _
				New DotNetConfigurationSettings()
		End Sub
	End Class
End Namespace
