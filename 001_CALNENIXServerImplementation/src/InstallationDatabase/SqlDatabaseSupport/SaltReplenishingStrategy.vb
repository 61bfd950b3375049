' Adds a fresh random security token to the installation database for each known environment,
' through a stored procedure. A single shared instance is created with the type and reached
' through Instance. CreateNewAndRemoveExpired opens a connection and builds one command with its
' parameters. For each environment row it then fills the values, runs the command through
' ExecuteQuery and logs a nonzero return code. ExecuteQuery closes the connection after every call
' and reopens it on the next, retrying dropped-connection errors a bounded number of times.
Imports System.Security.Cryptography
Imports System.Data.Common
Imports System.Data.SqlClient
Imports CALNENIX.Diagnostics

Namespace InstallationDatabase.SqlDatabaseSupport

    Public Class SaltReplenishingStrategy

        Private Shared val_Instance As SaltReplenishingStrategy = New SaltReplenishingStrategy
        Public Shared ReadOnly Property Instance As SaltReplenishingStrategy
            Get
                Return val_Instance
            End Get
        End Property

        Private _cryptoServiceProvider As RandomNumberGenerator
        Private _randomGenerator As Random = New Random
        Private Sub New()
            _cryptoServiceProvider = RandomNumberGenerator.Create()
        End Sub

        ''' <summary>
        ''' A nonzero return code for one environment is only logged, and the loop moves on to the
        ''' next environment. An exception from ExecuteQuery ends the whole run, and the remaining
        ''' environments get no token.
        ''' </summary>
        Public Sub CreateNewAndRemoveExpired(ByVal state As Object)
            Using sqlConnection As DbConnection = New Data.SqlClient.SqlConnection( _
                        ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue( _
                            "InstallationDatabase.DatabaseConnectionString"))
                ' An empty setting ends the run before any database work, with a message naming
                ' the missing key.
                If String.IsNullOrEmpty(sqlConnection.ConnectionString) Then
                    Throw New ApplicationException("The connection string to the installation database is not specified in the configuration settings. Please specify InstallationDatabase.DatabaseConnectionString.")
                End If

                '*** Create a new security token. Pass 256 to 511 pseudo-random bytes.
                '*** Typically, they are used for validating phase results.
                sqlConnection.Open()
                Dim sqlCommand_AddSecurityToken As DbCommand = sqlConnection.CreateCommand()
                ' The command and its four parameters are built once and reused, and each loop
                ' pass only overwrites their values.
                sqlCommand_AddSecurityToken.CommandText = DatabaseEntityManglingStrategy.Mangle("P_##_AddSecurityToken")
                sqlCommand_AddSecurityToken.CommandType = CommandType.StoredProcedure

                '*** Creating parameters
                Dim param_AssociationID As DbParameter = CALNENIX.Server.Implementation. _
                    ServerUtilityFunctions.CreateCommandParameter( _
                        sqlCommand_AddSecurityToken, DbType.Int32, ParameterDirection.Input, "@AssociationID", 4, Nothing)
                Dim param_EnvironmentID As DbParameter = CALNENIX.Server.Implementation. _
                    ServerUtilityFunctions.CreateCommandParameter( _
                        sqlCommand_AddSecurityToken, DbType.Int32, ParameterDirection.Input, "@EnvironmentID", 4, Nothing)
                Dim param_Content As DbParameter = CALNENIX.Server.Implementation. _
                    ServerUtilityFunctions.CreateCommandParameter( _
                        sqlCommand_AddSecurityToken, DbType.Binary, ParameterDirection.Input, "@Content", 512, Nothing)
                ' Receives the stored procedure's return code, where zero is treated as success.
                Dim param_RETURN As DbParameter = CALNENIX.Server.Implementation. _
                    ServerUtilityFunctions.CreateCommandParameter( _
                        sqlCommand_AddSecurityToken, DbType.Int32, ParameterDirection.ReturnValue, "@RETURN", 4, Nothing)

                For Each environmentRow As DataSet_Installation.DataTable_EnvironmentRow In InstallationInfoHelper.GetAllEnvironmentRows()
                    param_AssociationID.Value = environmentRow.AssociationID
                    param_EnvironmentID.Value = environmentRow.EnvironmentID


                    '*** Generate the cryptographically strong pseudorandom byte array.
                    Dim bytes() As Byte
                    ' ReDim takes the upper bound, not the length. Next(256) yields 0 to 255, so
                    ' the array holds 256 to 511 bytes: 0 gives bytes(255), which is 256 bytes,
                    ' and 255 gives bytes(510), which is 511 bytes. This stays within the 512-byte
                    ' size declared for @Content.
                    ReDim bytes(_randomGenerator.Next(256) + 255)
                    Dim rng As RandomNumberGenerator = RandomNumberGenerator.Create
                    ' Only the length comes from the ordinary Random; the contents come from the
                    ' cryptographic generator, which fills every element.
                    rng.GetBytes(bytes)
                    param_Content.Value = bytes

                    '*** Execute the query
                    ExecuteQuery(sqlCommand_AddSecurityToken, 0)

                    '*** Check the RETURN parameter and remember the generated salt ID.
                    If CType(param_RETURN.Value, Integer) <> 0 Then
                        '*** We cannot generate the salt.
                        DiagnosticsServices.DiagnosticsLogging.Error(DiagnosticsEventCategory.Infrastructure, Nothing, _
                                                 "Salt could not be added to environment #{0}. Error code: {1}.", _
                                                 environmentRow.EnvironmentID, _
                                                 CType(param_RETURN.Value, Integer))
                    End If
                Next
            End Using
        End Sub

#Region " INNER UTILITY FUNCTIONS - EXECUTOR INFRASTRUCTURE "

        ''' <summary>
        ''' Runs a non-query command and closes the connection afterwards, even on success.
        ''' SqlException numbers 10054 and 233 are retried by recursion while Retries is below 3, so
        ''' a start from 0 gives at most four attempts before the error is rethrown. Any other
        ''' SqlException is rethrown at once.
        ''' </summary>
        Private Function ExecuteQuery( _
            ByVal CommandToExec As DbCommand, _
            ByVal Retries As Integer) As Integer
            Try
                ' Needed because the Finally below closes the connection after every execution,
                ' including the caller's earlier ones, so each call must reopen it.
                If CommandToExec.Connection IsNot Nothing AndAlso _
                        CommandToExec.Connection.State <> ConnectionState.Open Then
                    CommandToExec.Connection.Open()
                End If
                Return CommandToExec.ExecuteNonQuery()
            Catch ex As SqlException
                '*** Connection is broken.
                If ex.Number = 10054 OrElse _
                        ex.Number = 233 Then
                    '*** Connection has been terminated by the remote host.
                    '*** Connection is broken – faulty execution context.
                    If Retries < 3 Then
                        '*** Force retry.
                        Retries = Retries + 1
                        ' Each nested attempt closes the connection in its own Finally and reopens
                        ' it at the top before executing again.
                        Return ExecuteQuery(CommandToExec, Retries)
                    Else
                        Throw
                    End If
                Else
                    Throw
                End If
            Finally
                If CommandToExec.Connection IsNot Nothing Then
                    CommandToExec.Connection.Close()
                End If
            End Try
        End Function

#End Region

    End Class
End Namespace
