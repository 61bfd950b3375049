' Registers two base-layer file-system configuration sources, Config and Config.Dev, located one
' folder above the application's base directory. It then installs a CALNENIXConfigurationSettings
' as the global configuration settings.
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Enumerations.Configuration

Namespace Configuration.ApplicationSettingsProxy
  Public Class CALNENIXConfigurationSettingsSetupStrategy
    Implements ExecutionEnvironment.IEnvironmentSetupStrategy

    Public Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
      Manager.Instance.AddSource("Config", System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "..", "Config"), ConfigurationSourceType.FileSystemFolder, ConfigurationLayerType.Base)
      Manager.Instance.AddSource("Config.Dev", System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "..", "Config.Dev"), ConfigurationSourceType.FileSystemFolder, ConfigurationLayerType.Base)
      ' Set after both sources are registered, so reads through this proxy can reach them.
      GlobalConfigurationSettingsContainer.ConfigurationSettings = New CALNENIXConfigurationSettings
    End Sub
  End Class
End Namespace
