' Answers an application list request with a filtered copy of the shared installation dataset.
' ProcessSync copies the global dataset and keeps only the association and app type rows whose
' names match the request. It then removes every salt row, blanks the database connection strings
' and app instance server configs, commits those edits and returns the copy in an
' ApplicationListResponse. The global dataset itself is only read, so each request works on its
' own copy.
Imports CALNENIX.Common
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages


Namespace AutoUpdater
    Public Class ApplicationListRequestConsumer
        Implements ISynchronousMessageProcessor


#Region "Functions"
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
            Dim InstallationInfoCopy As DataSet_Installation
            Dim assocRow As DataSet_Installation.DataTable_AssociationRow
            Dim appTypeRow As DataSet_Installation.DataTable_AppTypeRow
            Dim saltRow As DataSet_Installation.DataTable_SaltRow
            Dim dbRow As DataSet_Installation.DataTable_DatabaseRow
            Dim appInstanceRow As DataSet_Installation.DataTable_AppInstanceRow
            Dim rows As DataRow()
            Dim NumRows As Integer
            Dim ApplicationListRequest As ApplicationListRequest
            Dim ApplicationListResponse As ApplicationListResponse

            ' Any other message type makes this cast throw InvalidCastException; the setup
            ' strategy registers this consumer only under the ApplicationListRequest type name.
            ApplicationListRequest = CType(message, ApplicationListRequest)

            'GET A COPY OF THE INFO AS RVIEWED BY THE PEOPLE ENTRIW IT!
            InstallationInfoCopy = CType(InstallationDatabase.GlobalInstallationInfoContainer.Instance.DataSet_Installation.Copy, DataSet_Installation)

            'DELETE OTHER ASSOCIATIONS IN THE INSTALLATION TABLE
            rows = InstallationInfoCopy.DataTable_Association.Select()
            ' Select() returns a separate array of rows, so removing rows from the table inside
            ' this loop does not shift the indexes being walked. Names are compared after Trim and
            ' ToLower, so " North" matches "north"; a Nothing AssociationName in the request
            ' throws NullReferenceException.
            For NumRows = 0 To rows.Length - 1
                assocRow = CType(rows(NumRows), DataSet_Installation.DataTable_AssociationRow)
                If assocRow.AssociationName.Trim().ToLower() <> ApplicationListRequest.AssociationName.Trim().ToLower() Then
                    InstallationInfoCopy.DataTable_Association.Rows.Remove(assocRow)
                End If
            Next

            ' Same trimmed, case-insensitive filter for app types; the environment and version
            ' tables are left whole in this response.
            rows = InstallationInfoCopy.DataTable_AppType.Select()
            For NumRows = 0 To rows.Length - 1
                appTypeRow = CType(rows(NumRows), DataSet_Installation.DataTable_AppTypeRow)
                If appTypeRow.AppTypeName.Trim().ToLower() <> ApplicationListRequest.AppTypeName.Trim().ToLower() Then
                    InstallationInfoCopy.DataTable_AppType.Rows.Remove(appTypeRow)
                End If
            Next

            'DELETE ALL SALTS
            rows = InstallationInfoCopy.DataTable_Salt.Select()
            ' Every salt row is removed, whatever association it belongs to.
            For NumRows = 0 To rows.Length - 1
                saltRow = CType(rows(NumRows), DataSet_Installation.DataTable_SaltRow)
                InstallationInfoCopy.DataTable_Salt.Rows.Remove(saltRow)
            Next

            'SET ALL DB PASSWORDS TO AN EMPTY STRING
            rows = InstallationInfoCopy.DataTable_Database.Select()
            For NumRows = 0 To rows.Length - 1
                dbRow = CType(rows(NumRows), DataSet_Installation.DataTable_DatabaseRow)
                ' String.Empty here, whereas the client installation info consumer writes Nothing
                ' to the same column.
                dbRow.ConnectionString = String.Empty
            Next

            'SET ALL THE SERVER CONFIGS TO BE EMPTY
            rows = InstallationInfoCopy.DataTable_AppInstance.Select()
            For NumRows = 0 To rows.Length - 1
                appInstanceRow = CType(rows(NumRows), DataSet_Installation.DataTable_AppInstanceRow)
                appInstanceRow.ServerConfig = CType(Nothing, String)
            Next

            ' AcceptChanges marks the edited rows Unchanged and drops their original versions, so
            ' the copy no longer holds the overwritten connection strings and server configs.
            ' Rows.Remove takes rows out outright, so no deleted rows are left to commit.
            InstallationInfoCopy.AcceptChanges()

            ApplicationListResponse = New ApplicationListResponse
            ApplicationListResponse.InstallationInfo = InstallationInfoCopy
            Return ApplicationListResponse
        End Function
#End Region
    End Class
End Namespace
