Namespace Server.DataAccess

    ''' <summary>
    ''' Gives the connection string of a seat's database; installed by SQLConnectionManagerServices.InitializeServices.
    ''' </summary>
    Public Interface ISQLConnectionManager
        Function GetConnectionString(ByVal AssociationName As String, ByVal EnvironmentName As String, ByVal VersionName As String, ByVal DatabaseName As String) As String
    End Interface

End Namespace
