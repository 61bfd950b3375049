Imports CALNENIX.Configuration
Imports CALNENIX.Enumerations.Configuration

''' <summary>
''' Makes a config folder in the temp directory and adds it as the newest (winning) source of
''' the shared Configuration.Manager.
''' </summary>
Friend Module TestConfig

    Friend Function AddConfigFolder(ByVal settingsXml As String, Optional ByVal layer As ConfigurationLayerType = ConfigurationLayerType.Base) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "calnenix-config-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        If settingsXml IsNot Nothing Then
            File.WriteAllText(Path.Combine(folder, "Config.xml"), "<Configuration><Data>" & settingsXml & "</Data></Configuration>")
        End If
        Manager.Instance.AddSource(Path.GetFileName(folder), "file://" & folder, ConfigurationSourceType.FileSystemFolder, layer)
        Manager.Instance.FlushObject("Config.xml", ConfigurationObjectType.Settings)
        Return folder
    End Function

End Module
