' Answers a client installation info request with a copy of the shared installation dataset, cut
' down to the caller's association, environment, app type and version. ProcessSync copies the
' global dataset and removes rows of those four tables whose names differ from the request's. It
' also removes every salt row, sets database connection strings and app instance server configs to
' Nothing, commits the edits and returns the copy. The global dataset is only read here. The flow
' mirrors the application list consumer, which filters only associations and app types and trims
' names before comparing.
Imports System.Data.SqlClient
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Common
Imports CALNENIX.Common.Interfaces
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase.ClientInstallationInfoRequest
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase.ClientInstallationInfoUpdateRequest

Namespace InstallationDatabase

    Public Class ClientInstallationInfoRequestConsumer
        Implements ISynchronousMessageProcessor

#Region "Functions"
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
            Dim InstallationInfoCopy As DataSet_Installation
            Dim assocRow As DataSet_Installation.DataTable_AssociationRow
            Dim enviroRow As DataSet_Installation.DataTable_EnvironmentRow
            Dim appTypeRow As DataSet_Installation.DataTable_AppTypeRow
            Dim versionRow As DataSet_Installation.DataTable_VersionRow
            Dim saltRow As DataSet_Installation.DataTable_SaltRow
            Dim dbRow As DataSet_Installation.DataTable_DatabaseRow
            Dim appInstanceRow As DataSet_Installation.DataTable_AppInstanceRow
            Dim rows As DataRow()
            Dim NumRows As Integer
            Dim InstallationInfoRequest As ClientInstallationInfoRequest
            Dim InstallationInfoResponse As ClientInstallationInfoResponse

            ' Any other message type makes this cast throw; the setup strategy registers this
            ' consumer only under the ClientInstallationInfoRequest type name.
            InstallationInfoRequest = CType(message, ClientInstallationInfoRequest)

            'GET A COPY OF THE INFO AS RVIEWED BY THE PEOPLE ENTRIW IT!
            InstallationInfoCopy = CType(GlobalInstallationInfoContainer.Instance.DataSet_Installation.Copy, DataSet_Installation)

            'DELETE OTHER ASSOCIATIONS IN THE INSTALLATION TABLE
            rows = InstallationInfoCopy.DataTable_Association.Select()
            ' Walking the array from Select() rather than the Rows collection lets rows be removed
            ' mid-loop without skipping any. Names are compared after ToLower only, with no Trim,
            ' so "North " does not match "north" here, although it would in the application list
            ' consumer.
            For NumRows = 0 To rows.Length - 1
                assocRow = CType(rows(NumRows), DataSet_Installation.DataTable_AssociationRow)
                If assocRow.AssociationName.ToLower <> InstallationInfoRequest.AssociationName.ToLower Then
                    InstallationInfoCopy.DataTable_Association.Rows.Remove(assocRow)
                End If
            Next

            'DELETE OTHER ENVIRONMENTS
            rows = InstallationInfoCopy.DataTable_Environment.Select()
            ' Environment filter; a Nothing EnvironmentName in the request throws
            ' NullReferenceException at ToLower.
            For NumRows = 0 To rows.Length - 1
                enviroRow = CType(rows(NumRows), DataSet_Installation.DataTable_EnvironmentRow)
                If enviroRow.EnvironmentName.ToLower <> InstallationInfoRequest.EnvironmentName.ToLower Then
                    InstallationInfoCopy.DataTable_Environment.Rows.Remove(enviroRow)
                End If
            Next

            'DELETE OTHER APPT TYPE IN THE INSTALLATION TABLE
            rows = InstallationInfoCopy.DataTable_AppType.Select()
            For NumRows = 0 To rows.Length - 1
                appTypeRow = CType(rows(NumRows), DataSet_Installation.DataTable_AppTypeRow)
                If appTypeRow.AppTypeName.ToLower <> InstallationInfoRequest.AppTypeName.ToLower Then
                    InstallationInfoCopy.DataTable_AppType.Rows.Remove(appTypeRow)
                End If
            Next

            'DELETE OTHER VERSIONS AN INSTALLATION TABLE
            rows = InstallationInfoCopy.DataTable_Version.Select()
            ' After this filter the copy holds one version row when exactly one name matches
            ' case-insensitively, or several if names repeat with different case.
            For NumRows = 0 To rows.Length - 1
                versionRow = CType(rows(NumRows), DataSet_Installation.DataTable_VersionRow)
                If versionRow.VersionName.ToLower <> InstallationInfoRequest.VersionName.ToLower Then
                    InstallationInfoCopy.DataTable_Version.Rows.Remove(versionRow)
                End If
            Next

            'DELETE ALL SALTS
            rows = InstallationInfoCopy.DataTable_Salt.Select()
            For NumRows = 0 To rows.Length - 1
                saltRow = CType(rows(NumRows), DataSet_Installation.DataTable_SaltRow)
                InstallationInfoCopy.DataTable_Salt.Rows.Remove(saltRow)
            Next

            'SET ALL DB PASSWORDS TO AN EMPTY STRING
            rows = InstallationInfoCopy.DataTable_Database.Select()
            For NumRows = 0 To rows.Length - 1
                dbRow = CType(rows(NumRows), DataSet_Installation.DataTable_DatabaseRow)
                ' Every database row is blanked, including rows that belong to associations
                ' already removed above.
                dbRow.ConnectionString = CType(Nothing, String)
            Next

            'SET ALL THE SERVER CONFIGS TO BE EMPTY
            rows = InstallationInfoCopy.DataTable_AppInstance.Select()
            For NumRows = 0 To rows.Length - 1
                appInstanceRow = CType(rows(NumRows), DataSet_Installation.DataTable_AppInstanceRow)
                appInstanceRow.ServerConfig = CType(Nothing, String)
            Next

            ' Without AcceptChanges, the edited rows would keep their original versions, still
            ' holding the overwritten connection strings and server configs, and would stay marked
            ' Modified in the copy that is sent back.
            InstallationInfoCopy.AcceptChanges()

            InstallationInfoResponse = New ClientInstallationInfoResponse
            InstallationInfoResponse.InstallationInfo = InstallationInfoCopy
            Return InstallationInfoResponse
        End Function
#End Region
    End Class
End Namespace
