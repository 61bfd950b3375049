' Exposes the shared Settings store through IConfigurationSettings, passing section lookups
' straight through and reading every named value as a string.
Imports CALNENIX.Configuration
Imports CALNENIX.Enumerations.Configuration

Namespace Configuration.ApplicationSettingsProxy
  Public Class CALNENIXConfigurationSettings
    Implements CALNENIX.ApplicationSettings.IConfigurationSettings

    <DebuggerStepThrough()>
    Public Function GetSection(sectionName As String) As Xml.XmlElement Implements ApplicationSettings.IConfigurationSettings.GetSection
      Return Settings.GetSection(sectionName)
    End Function

    <DebuggerStepThrough()>
    Public Function GetValue(valueName As String) As String Implements ApplicationSettings.IConfigurationSettings.GetValue
      Return Settings.GetValue(valueName, SettingsPropertyTypeEnum.String)
    End Function

  End Class
End Namespace
