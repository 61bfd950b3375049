' Adapts the shared Settings store to the layered-configuration ISettingStorage interface,
' forwarding section requests unchanged and reading values as strings.
Namespace Configuration.ApplicationSettingsProxy
  Friend NotInheritable Class MilerelSettingStorage
    Implements CALNENIX.LayeredConfiguration.ISettingStorage

    <DebuggerStepThrough()>
    Public Function GetSection(sectionName As String) As Xml.XmlElement Implements LayeredConfiguration.ISettingStorage.GetSection
      Return Settings.GetSection(sectionName)
    End Function

    <DebuggerStepThrough()>
    Public Function GetValue(valueName As String) As String Implements LayeredConfiguration.ISettingStorage.GetValue
      Return Settings.GetValue(valueName, Enumerations.Configuration.SettingsPropertyTypeEnum.String)
    End Function

  End Class
End Namespace
