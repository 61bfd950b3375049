' Appends one new MilerelSettingStorage after any setting storages already linked into the global
' container.
Imports CALNENIX.Enumerations.Configuration

Namespace Configuration.ApplicationSettingsProxy
  Public Class MilerelSettingStorageSetupStrategy
    Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

    Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
      Dim milerelSettingStorage As MilerelSettingStorage = New MilerelSettingStorage
      CALNENIX.LayeredConfiguration.GlobalSettingStorageContainer.LinkedSettingStorage.AddLast(milerelSettingStorage)

    End Sub
  End Class
End Namespace
