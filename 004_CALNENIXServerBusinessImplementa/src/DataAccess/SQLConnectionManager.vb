Namespace DataAccess

    ''' <summary>
    ''' Provides methods used to retrieve connection information
    ''' </summary>
    ''' <remarks></remarks>
    Public Class SQLConnectionManager
        Implements CALNENIX.Server.DataAccess.ISQLConnectionManager

        ''' <summary>
        ''' Implements Milerel logic for creating and retrieving requested type of DatabaseLink object
        ''' </summary>
        ''' <param name="AssociationName"></param>
        ''' <param name="EnvironmentName"></param>
        ''' <param name="VersionName"></param>
        ''' <param name="DatabaseName"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetConnectionString(AssociationName As String, EnvironmentName As String, VersionName As String, DatabaseName As String) As String Implements CALNENIX.Server.DataAccess.ISQLConnectionManager.GetConnectionString

            Return Server.Implementation.InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(AssociationName, EnvironmentName, VersionName, DatabaseName)

        End Function

    End Class

End Namespace
