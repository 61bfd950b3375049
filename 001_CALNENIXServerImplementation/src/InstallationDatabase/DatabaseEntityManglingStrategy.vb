Imports CALNENIX.ApplicationSettings

Namespace InstallationDatabase
Public Class DatabaseEntityManglingStrategy

    Private Sub New()
        MyBase.New()
    End Sub

    'The purpose of this function is to replace any ## in object names with either
    'nothing or a CC location. This is useful for providing a version specific database
    Public Shared Function Mangle(ByVal commandText As String) As String
        Return commandText.Replace("_##_", GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("DatabaseMangling.VersionToken"))
    End Function

End Class
End Namespace
