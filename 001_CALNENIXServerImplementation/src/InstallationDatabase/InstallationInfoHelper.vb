' Resolves installation records for a seat by walking the hierarchy from association to
' environment, then to version, app type, database, app instance or salt, filtering each level by
' keys of the row found above it. Every public method first copies the global dataset reference
' into a local, so the whole chain reads one snapshot even if the auto-updating service swaps the
' dataset during the call. A missing row at any level ends the chain with an
' ApplicationSecurityException naming that level; when several rows match, the first row Select
' returns is used.
Option Strict Off

Imports System.Xml
Imports CALNENIX.Server.Implementation.InstallationDatabase
Imports CALNENIX.Security

Namespace InstallationDatabase

    Public Class InstallationInfoHelper

        Private Sub New()
            MyBase.New()

        End Sub

        ''' <summary>
        ''' Select with no filter returns every environment row; on the initial empty dataset the
        ''' result is an empty array, so SaltReplenishingStrategy's loop over it then runs zero
        ''' times.
        ''' </summary>
        Public Shared Function GetAllEnvironmentRows() As DataSet_Installation.DataTable_EnvironmentRow()
            Dim ds As DataSet_Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation

            Return CType(ds.DataTable_Environment.Select, DataSet_Installation.DataTable_EnvironmentRow())
        End Function

#Region " Find organization, environment, ... by the provided name "
        ''' <summary>
        ''' Doubling quotes keeps the value inside the quoted literal of a DataTable.Select filter:
        ''' O'Neil becomes O''Neil and the filter reads AssociationName = 'O''Neil'. Nothing is
        ''' returned as is, and String.Format then inserts an empty string, giving ''.
        ''' </summary>
        Private Shared Function EscapeFilterValue(ByVal value As String) As String
            '*** Double the quotes so that the value stays inside the filter literal.
            If value Is Nothing Then
                Return value
            End If

            Return value.Replace("'", "''")
        End Function

        ''' <summary>
        ''' Associations are searched across the whole table with no parent scope; every lookup
        ''' chain in this class starts here.
        ''' </summary>
        Private Shared Function FindOrganizationByName( _
            ByVal dataSet_Installation As DataSet_Installation, _
            ByVal associationName As String) _
            As DataSet_Installation.DataTable_AssociationRow
            Dim dro() As DataRow

            '*** Retrieve an array of association rows matching the specified name
            dro = dataSet_Installation.DataTable_Association.Select(String.Format("AssociationName = '{0}'", EscapeFilterValue(associationName)))
            If dro.Length <= 0 Then
                '*** There is no association information
                Throw New ApplicationSecurityException("There is no information for association """ & associationName & """.")
            End If

            ' An empty result is the only failure case; further matching rows are ignored and the
            ' first one is taken, the same rule used by every Find method below.
            Return CType(dro(0), DataSet_Installation.DataTable_AssociationRow)
        End Function

        ''' <summary>
        ''' Scoping by AssociationId lets two associations use the same environment name:
        ''' AssociationID = 3 AND EnvironmentName = 'Prod' selects only association 3's row.
        ''' </summary>
        Private Shared Function FindEnvironmentByName( _
            ByVal dataSet_Installation As DataSet_Installation, _
            ByVal environmentName As String, _
            ByVal associationRow As DataSet_Installation.DataTable_AssociationRow) _
            As DataSet_Installation.DataTable_EnvironmentRow
            Dim filterString As String
            Dim dro() As DataRow

            ' IDs go into the filter unquoted as numbers, while names are quoted and escaped.
            filterString = _
                String.Format( _
                    "AssociationID = {0} AND EnvironmentName = '{1}'", _
                    associationRow.AssociationId, EscapeFilterValue(environmentName))
            '*** Retrieve an array of environment rows matching the specified name
            dro = dataSet_Installation.DataTable_Environment.Select(filterString)
            If dro.Length <= 0 Then
                '*** There is no environment information
                Throw New ApplicationSecurityException("No information on installation """ & environmentName & """ is found.")
            End If

            Return CType(dro(0), DataSet_Installation.DataTable_EnvironmentRow)
        End Function

        ''' <summary>
        ''' Versions are scoped by both IDs taken from the environment row, so the association row
        ''' is not needed here, and the same version name can appear under different environments.
        ''' </summary>
        Private Shared Function FindVersionByName( _
            ByVal dataSet_Installation As DataSet_Installation, _
            ByVal versionName As String, _
            ByVal environmentRow As DataSet_Installation.DataTable_EnvironmentRow) _
            As DataSet_Installation.DataTable_VersionRow
            Dim filterString As String
            Dim dro() As DataRow

            filterString = _
                String.Format( _
                    "AssociationID = {0} AND EnvironmentID = {1} AND VersionName = '{2}'", _
                    environmentRow.AssociationID, environmentRow.EnvironmentID, EscapeFilterValue(versionName))
            '*** Retrieve an array of version rows matching the specified name
            dro = dataSet_Installation.DataTable_Version.Select(filterString)
            If dro.Length <= 0 Then
                '*** There is no version information
                Throw New ApplicationSecurityException("No information on version """ & versionName & """ is found.")
            End If

            Return CType(dro(0), DataSet_Installation.DataTable_VersionRow)
        End Function

        ''' <summary>
        ''' App types hang off the environment, not the version, so FindAppInstanceBySeatInformation
        ''' resolves them side by side with the version from the same environment row.
        ''' </summary>
        Private Shared Function FindAppTypeByName( _
            ByVal dataSet_Installation As DataSet_Installation, _
            ByVal appTypeName As String, _
            ByVal environmentRow As DataSet_Installation.DataTable_EnvironmentRow) _
            As DataSet_Installation.DataTable_AppTypeRow
            Dim dro() As DataRow

            '*** Retrieve an array of application type rows matching the specified name
            dro = dataSet_Installation.DataTable_AppType.Select( _
                String.Format( _
                    "AssociationID = {0} AND EnvironmentID = {1} AND AppTypeName = '{2}'", _
                    environmentRow.AssociationID, environmentRow.EnvironmentID, EscapeFilterValue(appTypeName)))
            If dro.Length <= 0 Then
                '*** There is no application type information
                Throw New ApplicationSecurityException("No information on application type """ & appTypeName & """ is found.")
            End If

            Return CType(dro(0), DataSet_Installation.DataTable_AppTypeRow)
        End Function

        ''' <summary>
        ''' Databases are filtered by VersionID alone; association and environment are implied by
        ''' the version row passed in.
        ''' </summary>
        Private Shared Function FindDatabaseByName( _
            ByVal dataSet_Installation As DataSet_Installation, _
            ByVal databaseName As String, _
            ByVal versionRow As DataSet_Installation.DataTable_VersionRow) _
            As DataSet_Installation.DataTable_DatabaseRow
            Dim dro() As DataRow

            '*** Retrieve an array of database rows matching the specified name
            dro = dataSet_Installation.DataTable_Database.Select( _
                String.Format( _
                    "VersionID = {0} AND DatabaseName = '{1}'", _
                    versionRow.VersionID, EscapeFilterValue(databaseName)))
            If dro.Length <= 0 Then
                '*** There is no database information
                Throw New ApplicationSecurityException("No information on database """ & databaseName & """ is found.")
            End If

            Return CType(dro(0), DataSet_Installation.DataTable_DatabaseRow)
        End Function

        ''' <summary>
        ''' Salts are looked up by ID with no scope at all, so ownership has to be checked
        ''' afterwards, as GetSaltThatWasUsedForSigning does with the environment ID. An unknown ID
        ''' is reported as a possibly expired validation sequence.
        ''' </summary>
        Private Shared Function FindSaltByID( _
            ByVal dataSet_Installation As DataSet_Installation, _
            ByVal saltID As Integer) _
            As DataSet_Installation.DataTable_SaltRow
            Dim filterString As String
            Dim dro() As DataRow

            filterString = _
                String.Format(
                    "SaltID = {0}", _
                    saltID)
            '*** Retrieve an array of salt rows matching the specified ID
            dro = dataSet_Installation.DataTable_Salt.Select(filterString)
            If dro.Length <= 0 Then
                '*** There is no salt information
                Throw New ApplicationSecurityException("The specified security token sign cannot be validated. Probably, the validation sequence #" & saltID.ToString & " was expired.")
            End If

            Return DirectCast(dro(0), DataSet_Installation.DataTable_SaltRow)
        End Function

        ''' <summary>
        ''' The app instance row must match both the version and the app type found for the seat,
        ''' for example VersionID=7 AND AppTypeID=2. A failure in any of the four earlier lookups
        ''' propagates unchanged before the instance query runs.
        ''' </summary>
        Private Shared Function FindAppInstanceBySeatInformation( _
            ByVal dataSet_Installation As DataSet_Installation, _
            ByVal seatInformation As CALNENIX.Security.Network.SeatInformation) _
            As DataSet_Installation.DataTable_AppInstanceRow
            Dim associationRow As DataSet_Installation.DataTable_AssociationRow = InstallationInfoHelper.FindOrganizationByName( _
                                    dataSet_Installation, seatInformation.AssociationName)
            Dim environmentRow As DataSet_Installation.DataTable_EnvironmentRow = InstallationInfoHelper.FindEnvironmentByName( _
                                    dataSet_Installation, seatInformation.EnvironmentName, associationRow)
            Dim versionRow As DataSet_Installation.DataTable_VersionRow = InstallationInfoHelper.FindVersionByName( _
                                    dataSet_Installation, seatInformation.VersionName, environmentRow)
            Dim appTypeRow As DataSet_Installation.DataTable_AppTypeRow = InstallationInfoHelper.FindAppTypeByName( _
                                    dataSet_Installation, seatInformation.AppTypeName, environmentRow)

            '*** Retrieve an array of appinstance rows matching specified version(s)
            Dim dro() As DataRow = _
                dataSet_Installation.DataTable_AppInstance.Select( _
                    String.Format( _
                        "VersionID={0} AND AppTypeID={1}", _
                        versionRow.VersionID, appTypeRow.AppTypeID))
            If dro.Length <= 0 Then
                '*** There is no application instance information
                Throw New ApplicationSecurityException("The specified application instance cannot be found.")
            End If

            Return CType(dro(0), DataSet_Installation.DataTable_AppInstanceRow)
        End Function
#End Region

        ''' <summary>
        ''' Unpacks the seat into its four names and uses the name-based overload below.
        ''' </summary>
        Public Shared Function GetDbConnectionString(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation) As String
            With seatInformation
                Return GetDbConnectionString(.AssociationName, .EnvironmentName, .VersionName, .DatabaseName)
            End With
        End Function

        ''' <summary>
        ''' Walks association, environment, version and database and returns that row's connection
        ''' string. When the snapshot came through InstallationInfoDatabaseServices.FillTable, the
        ''' string already carries a Workstation ID for this machine unless it held one before.
        ''' </summary>
        Public Shared Function GetDbConnectionString( _
            ByVal AssociationName As String, _
            ByVal EnvironmentName As String, _
            ByVal VersionName As String, _
            ByVal DatabaseName As String) As String
            Dim dataSet_Installation As DataSet_Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation

            Dim associationRow As DataSet_Installation.DataTable_AssociationRow = InstallationInfoHelper.FindOrganizationByName( _
                                    dataSet_Installation, AssociationName)
            Dim environmentRow As DataSet_Installation.DataTable_EnvironmentRow = InstallationInfoHelper.FindEnvironmentByName( _
                                    dataSet_Installation, EnvironmentName, associationRow)
            Dim versionRow As DataSet_Installation.DataTable_VersionRow = InstallationInfoHelper.FindVersionByName( _
                                    dataSet_Installation, VersionName, environmentRow)
            Dim databaseRow As DataSet_Installation.DataTable_DatabaseRow = InstallationInfoHelper.FindDatabaseByName( _
                                    dataSet_Installation, DatabaseName, versionRow)

            Return databaseRow.ConnectionString
        End Function

        ''' <summary>
        ''' Runs the same four-step chain as GetDbConnectionString but returns the whole database
        ''' row instead of only its connection string.
        ''' </summary>
        Public Shared Function FindDatabaseInstanceBySeatInformation(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation) As DataSet_Installation.DataTable_DatabaseRow
            Dim dataSet_Installation As DataSet_Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation

            With seatInformation
                Dim associationRow As DataSet_Installation.DataTable_AssociationRow = InstallationInfoHelper.FindOrganizationByName( _
                                        dataSet_Installation, .AssociationName)
                Dim environmentRow As DataSet_Installation.DataTable_EnvironmentRow = InstallationInfoHelper.FindEnvironmentByName( _
                                        dataSet_Installation, .EnvironmentName, associationRow)
                Dim versionRow As DataSet_Installation.DataTable_VersionRow = InstallationInfoHelper.FindVersionByName( _
                                        dataSet_Installation, .VersionName, environmentRow)
                Dim databaseRow As DataSet_Installation.DataTable_DatabaseRow = InstallationInfoHelper.FindDatabaseByName( _
                                        dataSet_Installation, .DatabaseName, versionRow)

                Return databaseRow
            End With
        End Function

        ''' <summary>
        ''' Checks a salt ID received with a signed token. The association and environment are
        ''' resolved first, so an unknown seat fails before the salt is looked up, and the salt must
        ''' belong to that environment: a salt of environment 5 presented by a seat in environment 8
        ''' is rejected even though the ID exists.
        ''' </summary>
        Public Shared Function GetSaltThatWasUsedForSigning(seatInformation As CALNENIX.Security.Network.SeatInformation, saltID As Integer) As Byte()
            Dim dataSet_Installation As DataSet_Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation

            Dim associationRow As DataSet_Installation.DataTable_AssociationRow = InstallationInfoHelper.FindOrganizationByName( _
                                    dataSet_Installation, seatInformation.AssociationName)
            Dim environmentRow As DataSet_Installation.DataTable_EnvironmentRow = InstallationInfoHelper.FindEnvironmentByName( _
                                    dataSet_Installation, seatInformation.EnvironmentName, associationRow)
            Dim saltRow As DataSet_Installation.DataTable_SaltRow = InstallationInfoHelper.FindSaltByID( _
                                    dataSet_Installation, saltID)

            '*** Check that the salt can be used in this environment
            If saltRow.EnvironmentID <> environmentRow.EnvironmentID Then
                Throw New ApplicationSecurityException("The specified validation sequence cannot be used for access token validation because it belongs to another security entity. In general, you cannot see this fuzzy error message unless you are a hacker trying to break into the security access subsystem.")
            End If

            Return saltRow.Content
        End Function

        ''' <summary>
        ''' Picks the salt a new token is signed with: a salt row of the seat's environment, the
        ''' first one Select returns. An environment whose loaded snapshot holds no salt raises an
        ''' exception naming both association and environment.
        ''' </summary>
        Public Shared Function FindSaltToBeUsedForSigning( _
            ByVal seatInformation As CALNENIX.Security.Network.SeatInformation) _
            As DataSet_Installation.DataTable_SaltRow
            Dim dataSet_Installation As DataSet_Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation

            '*** Retrieve the array of salt rows corresponding to the specified environment.
            Dim associationRow As DataSet_Installation.DataTable_AssociationRow = InstallationInfoHelper.FindOrganizationByName( _
                                    dataSet_Installation, seatInformation.AssociationName)
            Dim environmentRow As DataSet_Installation.DataTable_EnvironmentRow = InstallationInfoHelper.FindEnvironmentByName( _
                                    dataSet_Installation, seatInformation.EnvironmentName, associationRow)
            Dim drs() As DataRow = dataSet_Installation.DataTable_Salt.Select( _
                                        String.Format("EnvironmentID = {0}", environmentRow.EnvironmentID))
            If drs.Length <= 0 Then
                Throw New ApplicationSecurityException(String.Format( _
                                                           "No salt is available for signing ""{0}"" environment ""{1}""", _
                                                           seatInformation.AssociationName, seatInformation.EnvironmentName))
            End If

            '*** Return the first salt row.
            Return DirectCast(drs(0), DataSet_Installation.DataTable_SaltRow)
        End Function

        ''' <summary>
        ''' Resolves the seat's app instance and returns its FullRelativeUri. The column is first
        ''' tested through the untyped indexer, because reading DBNull through the generated typed
        ''' property would throw a less specific exception.
        ''' </summary>
        Public Shared Function GetFullRelativeUri(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation) As String
            Dim dataSet_Installation As DataSet_Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation

            Dim appInstanceRow As DataSet_Installation.DataTable_AppInstanceRow = FindAppInstanceBySeatInformation(dataSet_Installation, seatInformation)

            '*** Check that the app instance has the relative URL assigned to it
            If appInstanceRow("FullRelativeUri") Is DBNull.Value Then
                ' A null relative URI is reported as a security exception like the other lookup
                ' failures.
                Throw New ApplicationSecurityException("The relative uri of the requested seat is undetermined.")
            End If

            '*** Retrieve the relative URL from the app instance row
            Return appInstanceRow.FullRelativeUri
        End Function

        ''' <summary>
        ''' Parses the app instance's ServerConfig text into a new XmlDocument on each call, so
        ''' every caller gets its own document. The instance lookup sits outside the Try, so its
        ''' failure keeps its own message.
        ''' </summary>
        Public Shared Function GetServerConfig(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation) As XmlDocument
            Dim ds As DataSet_Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation
            Dim appInstanceRow As DataSet_Installation.DataTable_AppInstanceRow = FindAppInstanceBySeatInformation(ds, seatInformation)

            '*** Loading the server configuration into the XML document
            Try
                Dim xmlDoc As XmlDocument

                xmlDoc = New XmlDocument
                ' With no resolver, external DTDs or entities referenced in the text are not
                ' fetched.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.LoadXml(appInstanceRow.ServerConfig)

                Return xmlDoc
            Catch exception As Exception
                ' Any parse failure is wrapped with the original exception kept as the inner
                ' exception.
                Throw New ApplicationSecurityException("Ther server-side configuration cannot be loaded into an XML document. Please fix the server-side configuration settings.", exception)
            End Try
        End Function

    End Class
End Namespace
