' Adds or removes one user's entry for the installation database instance picked by the seat
' information in the request's network token. The change is applied first to the shared in-memory
' installation DataSet and then persisted through a stored procedure on the installation database.
' In-memory changes are accepted only after the procedure succeeds and rejected if anything
' throws. The asynchronous entry point runs the globally configured processor's synchronous path
' and hands either the response or the caught exception to the response handler.
Imports System.Data.Common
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
Imports System.Data
Namespace InstallationDatabase
    Public Class ClientInstallationInfoUpdateRequestConsumer
        Implements IMessageProcessor

#Region "Functions"

        ''' <summary>
        ''' The cast to ClientInstallationInfoUpdateRequest sits outside the Try, so a wrong message
        ''' type throws before any state is touched. The method returns a response carrying True
        ''' only when no exception occurs; every failure propagates to the caller.
        ''' </summary>
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.IMessageProcessor.ProcessSync
            Dim ClientInstallationInfoUpdateRequest As ClientInstallationInfoUpdateRequest
            Dim installationDatabaseConnectionString As String
            Dim UserDatabaseRow As DataSet_Installation.DataTable_DatabaseRow
            Dim sqlCon As DbConnection = Nothing
            Dim sqlCmd As DbCommand = Nothing
            Dim param As DbParameter
            Dim Installation As DataSet_Installation
            Dim crit As String
            Dim rows As DataRow()
            Dim Update As Boolean = False

            ClientInstallationInfoUpdateRequest = CType(message, ClientInstallationInfoUpdateRequest)


            Try
                ' The network token must implement IMilerelUserToken or this cast throws; the row
                ' it finds supplies the four key values used for both the row filter and the
                ' stored procedure.
                UserDatabaseRow =
                        InstallationInfoHelper.FindDatabaseInstanceBySeatInformation(CType(ClientInstallationInfoUpdateRequest.NetworkAccessToken, CALNENIX.Security.Network.IMilerelUserToken).SeatInformation)
                Installation = GlobalInstallationInfoContainer.Instance.DataSet_Installation
                ' Builds a DataTable.Select filter. Single quotes in UserId are doubled and a null
                ' UserId becomes an empty string, so a user O'Brien yields USER_ID = 'O''Brien'
                ' and the expression still parses.
                crit = String.Format("AssociationID = {0} AND EnvironmentID = {1} AND VersionID = {2} AND DatabaseID = '{3}' AND USER_ID = '{4}'",
                                                     UserDatabaseRow.AssociationID, UserDatabaseRow.EnvironmentID,
                                                     UserDatabaseRow.VersionID, UserDatabaseRow.DatabaseID,
                                                     If(ClientInstallationInfoUpdateRequest.UserId, String.Empty).Replace("'", "''"))

                rows = Installation.DataTable_UserDatabase.Select(crit)

                ' The operation match is case-sensitive, so "add" or "delete" changes nothing,
                ' skips the database call and still reports True. For an existing row, ADD only
                ' refreshes the expiration date; otherwise it creates a new row.
                If ClientInstallationInfoUpdateRequest.Operation = "ADD" Then
                    If rows.Length > 0 Then
                        CType(rows(0), DataSet_Installation.DataTable_UserDatabaseRow).Account_Expiration_Date =
                                        Functions.InvariantDateFormat(ClientInstallationInfoUpdateRequest.AccountExpirationDate)
                    Else
                        AddUserDatabaseRow(UserDatabaseRow, Installation.DataTable_UserDatabase,
                                           ClientInstallationInfoUpdateRequest.UserId,
                                           ClientInstallationInfoUpdateRequest.AccountExpirationDate
                        )
                    End If
                    Update = True
                End If

                ' DELETE of a user with no matching row is a no-op, and the database is not
                ' called.
                If rows.Length > 0 AndAlso ClientInstallationInfoUpdateRequest.Operation = "DELETE" Then
                    rows(0).Delete()
                    Update = True

                End If

                ' The database is contacted only when the in-memory table was changed, which keeps
                ' the two stores aligned.
                If Update = True Then
                    installationDatabaseConnectionString = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("InstallationDatabase.DatabaseConnectionString")
                    sqlCon = New SqlConnection(installationDatabaseConnectionString)

                    ' A missing or empty setting throws here, and the Catch then rolls back the
                    ' in-memory change already made above.
                    If String.IsNullOrEmpty(installationDatabaseConnectionString) Then
                        Throw New ApplicationException("The connection string to the installation database is not specified in the configuration settings. Please specify InstallationDatabase.DatabaseConnectionString.")
                    Else
                        sqlCon.Open()
                        sqlCmd = sqlCon.CreateCommand
                        sqlCmd.CommandText = DatabaseEntityManglingStrategy.Mangle("P_##_SyncUser")
                        sqlCmd.CommandType = CommandType.StoredProcedure
                        param = ServerUtilityFunctions.CreateCommandParameter(sqlCmd, DbType.Int32, ParameterDirection.Input, "@AssociationID", 4, UserDatabaseRow.AssociationID)
                        param = ServerUtilityFunctions.CreateCommandParameter(sqlCmd, DbType.Int32, ParameterDirection.Input, "@EnvironmentID", 4, UserDatabaseRow.EnvironmentID)
                        param = ServerUtilityFunctions.CreateCommandParameter(sqlCmd, DbType.Int32, ParameterDirection.Input, "@VersionID", 4, UserDatabaseRow.VersionID)
                        param = ServerUtilityFunctions.CreateCommandParameter(sqlCmd, DbType.Int32, ParameterDirection.Input, "@DatabaseID", 4, UserDatabaseRow.DatabaseID)
                        param = ServerUtilityFunctions.CreateCommandParameter(sqlCmd, DbType.String, ParameterDirection.Input, "@UserId", 128, ClientInstallationInfoUpdateRequest.UserId)
                        param = ServerUtilityFunctions.CreateCommandParameter(sqlCmd, DbType.String, ParameterDirection.Input, "@Operation", 128, ClientInstallationInfoUpdateRequest.Operation)

                        ' This compares against the default DateTime value. An unset date leaves
                        ' the parameter off the command rather than sending the default.
                        If ClientInstallationInfoUpdateRequest.AccountExpirationDate <> Nothing Then
                            param = ServerUtilityFunctions.CreateCommandParameter(sqlCmd, DbType.String, ParameterDirection.Input, "@AccountExpirationDate", 23, Functions.InvariantDateFormat(ClientInstallationInfoUpdateRequest.AccountExpirationDate))
                        End If
                        ' ExecuteQuery closes the connection in its own Finally, so the Close in
                        ' the outer Finally runs on an already closed connection.
                        ExecuteQuery(sqlCmd, 0)
                        ' AcceptChanges commits the pending row states of the whole DataSet. After
                        ' this, a later RejectChanges cannot undo this request's edit.
                        Installation.AcceptChanges()
                    End If

                End If

            Catch
                ' RejectChanges reverts every pending change in the shared DataSet, not just this
                ' request's row. Update is still False if the failure came before any edit, so
                ' nothing is reverted then.
                If Update Then Installation.RejectChanges()
                Throw
            Finally
                If sqlCon IsNot Nothing Then
                    sqlCon.Close()
                    sqlCon = CType(Nothing, DbConnection)
                End If

                sqlCmd = CType(Nothing, DbCommand)
            End Try
            Return New ClientInstallationInfoUpdateResponse(True)
        End Function

        ''' <summary>
        ''' Every column except USER_ID and ACCOUNT_EXPIRATION_DATE (matched case-insensitively
        ''' through ToUpper) is copied by name from the database row. Each such column of the target
        ''' table must therefore exist in the source row, or the indexer throws. Rows.Add can also
        ''' throw on key or constraint violations.
        ''' </summary>
        Private Sub AddUserDatabaseRow(ByVal source As DataRow, ByVal dataTable As DataTable, ByVal UserId As String, ByVal AccountExpirationDate As DateTime)
            Dim ClientDatabase As DataRow
            Dim col As DataColumn

            ClientDatabase = dataTable.NewRow

            For Each col In dataTable.Columns
                If col.ColumnName.ToUpper = "USER_ID" Then
                    ClientDatabase(col.ColumnName) = UserId
                ElseIf col.ColumnName.ToUpper = "ACCOUNT_EXPIRATION_DATE" Then
                    ClientDatabase(col.ColumnName) = Functions.InvariantDateFormat(AccountExpirationDate)
                Else
                    ClientDatabase(col.ColumnName) = source(col.ColumnName)
                End If
            Next

            dataTable.Rows.Add(ClientDatabase)
        End Sub

        ''' <summary>
        ''' Retries only SqlException numbers 10054 and 233 (0233 is a decimal literal). Starting at
        ''' 0, that gives at most four attempts; the fourth failure sees Retries = 3 and rethrows.
        ''' Other SqlException numbers are rethrown at once, and other exception types are not
        ''' caught here. The returned row count is ignored by ProcessSync.
        ''' </summary>
        Private Function ExecuteQuery(ByVal CommandToExec As DbCommand, ByVal Retries As Integer) As Integer
            Dim RetVal As Integer
            Dim exp As SqlException

            Try
                ' The connection is reopened on each attempt because the Finally of the previous
                ' attempt closed it.
                If CommandToExec.Connection IsNot Nothing AndAlso CommandToExec.Connection.State <> ConnectionState.Open Then
                    CommandToExec.Connection.Open()
                End If

                RetVal = CommandToExec.ExecuteNonQuery
                Return RetVal

            Catch exp
                If exp.Number = 10054 OrElse exp.Number = 0233 Then
                    If Retries < 3 Then
                        Retries = Retries + 1

                        Return ExecuteQuery(CommandToExec, Retries)

                    Else
                        Throw
                    End If
                End If

                Throw
            Finally
                ' In a retry, each nested call's Finally closes the connection, and then every
                ' outer frame closes it again.
                If CommandToExec.Connection IsNot Nothing Then
                    CommandToExec.Connection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Runs synchronously on the calling thread. It dispatches through the globally configured
        ''' message processor rather than calling this instance directly. The handler is called
        ''' once, with either the response or the wrapped exception.
        ''' </summary>
        Public Sub ProcessAsync(message As Messaging.IMessage, responseMessageHandler As Messaging.Asynchronous.IResponseMessageHandler) Implements Messaging.IMessageProcessor.ProcessAsync
            Dim Response As IMessageProvider

            Try
                Response = New MessageProvider(GlobalMessageDispatchingStrategyContainer.MessageProcessor.ProcessSync(message))
            Catch ex As Exception
                Response = New MessageProvider(ex)
            End Try
            responseMessageHandler.Process(message, Response)
        End Sub
#End Region

    End Class
End Namespace
