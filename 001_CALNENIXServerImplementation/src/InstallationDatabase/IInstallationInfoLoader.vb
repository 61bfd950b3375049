' Contract that loads installation data and returns it as a DataSet_Installation.
Namespace InstallationDatabase
    Public Interface IInstallationInfoLoader
        Function Load() As DataSet_Installation
    End Interface

End Namespace
