Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient

Namespace InstallationDatabase.SqlDatabaseSupport

    ''' <summary>
    ''' Only shared members are used, so no instances are made.
    ''' </summary>
    Public Class InstallationInfoDatabaseServices

        Private Sub New()
            '*** Static class
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Reads the whole installation snapshot from one stored procedure. The result sets must
        ''' arrive in a fixed order: association, environment, version, app type, app instance,
        ''' database, salt, then an optional user database set. Rows are accepted before return, so
        ''' they are not marked as added.
        ''' </summary>
        Public Shared Function LoadDatabaseInfo(ByVal connectionString As String) As DataSet_Installation
            Dim dataReader As DbDataReader = Nothing
            Dim dbConnection As DbConnection = Nothing
            Dim dbCommand As DbCommand = Nothing

            Try
                '*** Preparing the dataset to fill
                Dim dataSet As DataSet_Installation = New DataSet_Installation

                '*** Preparing the SQL command
                dbConnection = New SqlConnection(connectionString)
                If dbConnection Is Nothing Then
                    Throw New ApplicationException("The connection string to the installation database is not specified in the configuration settings. Please specify InstallationDatabase.DatabaseConnectionString.")
                End If

                dbConnection.Open()
                dbCommand = dbConnection.CreateCommand()
                dbCommand.CommandText = DatabaseEntityManglingStrategy.Mangle("P_##_LoadSnapshot")
                dbCommand.CommandType = CommandType.StoredProcedure

                '*** Calling the command
                dataReader = dbCommand.ExecuteReader(CommandBehavior.CloseConnection)
                ' CloseConnection ties the connection's lifetime to the reader. The Finally block
                ' closes both in any case.
                FillTable(dataReader, dataSet.DataTable_Association)


                ' The bracketed number names the missing result set: [1] environment, [2] version,
                ' [3] app type, [4] app instance, [5] database, [6] salt.
                If Not dataReader.NextResult() Then
                    '*** No more data
                    Throw New ApplicationException("[1] The installation information is missing. Please check the snapshot-taking script.")
                End If
                FillTable(dataReader, dataSet.DataTable_Environment)

                If Not dataReader.NextResult() Then
                    '*** No more data
                    Throw New ApplicationException("[2] The installation information is missing. Please check the snapshot-taking script.")
                End If
                FillTable(dataReader, dataSet.DataTable_Version)

                If Not dataReader.NextResult() Then
                    '*** No more data
                    Throw New ApplicationException("[3] The installation information is missing. Please check the snapshot-taking script.")
                End If
                FillTable(dataReader, dataSet.DataTable_AppType)

                If Not dataReader.NextResult() Then
                    '*** No more data
                    Throw New ApplicationException("[4] The installation information is missing. Please check the snapshot-taking script.")
                End If
                FillTable(dataReader, dataSet.DataTable_AppInstance)

                If Not dataReader.NextResult() Then
                    '*** No more data
                    Throw New ApplicationException("[5] The installation information is missing. Please check the snapshot-taking script.")
                End If
                FillTable(dataReader, dataSet.DataTable_Database)

                If Not dataReader.NextResult() Then
                    '*** No more data
                    Throw New ApplicationException("[6] The installation information is missing. Please check the snapshot-taking script.")
                End If
                FillTable(dataReader, dataSet.DataTable_Salt)

                '*** The user database information is optional
                If dataReader.NextResult() Then
                    ' If there is no eighth result set, the user database table stays empty.
                    FillTable(dataReader, dataSet.DataTable_UserDatabase)
                End If

                '*** Honorably accept and return the dataset
                dataSet.AcceptChanges()
                Return dataSet
            Finally
                ' Also runs on failure. The partly filled dataset is dropped and the exception
                ' propagates.
                If dataReader IsNot Nothing Then
                    If Not dataReader.IsClosed Then
                        dataReader.Close()
                    End If
                    dataReader = Nothing
                End If

                If dbConnection IsNot Nothing Then
                    dbConnection.Close()
                    dbConnection = Nothing
                End If

                dbCommand = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Copies rows by the target table's column names. Every typed column must exist in the
        ''' result set, because reading a missing name throws. Extra result columns are ignored.
        ''' </summary>
        Private Shared Sub FillTable(ByVal source As DbDataReader, ByVal dataTable As DataTable)
            While source.Read
                Dim Row As DataRow = dataTable.NewRow

                '*** Filling the row
                For Each Column As DataColumn In dataTable.Columns
                    ' A NULL ConnectionString cannot be converted to String and fails the whole
                    ' load.
                    If dataTable.TableName = "DataTable_Database" AndAlso _
                            Column.ColumnName = "ConnectionString" Then
                        '*** When retrieving the connection string, append "Workstation ID="
                        '*** by appending it to the connection string only. This way the
                        '*** snapshot table will be created only once, while the timeserver
                        '*** will be using the connection string to access the instance with
                        '*** the Workstation ID specified.
                        Row(Column.ColumnName) = AppendWorkstationIdToConnectionString( _
                            CType(source(Column.ColumnName), String))
                    Else
                        '*** In all other cases, just transfer the value
                        Row(Column.ColumnName) = source(Column.ColumnName)
                    End If
                Next

                '*** Add the row to the table
                dataTable.Rows.Add(Row)
            End While


        End Sub

        ''' <summary>
        ''' The check is case-insensitive, and any occurrence of "workstation id" counts. For
        ''' example, on a machine named WEB01, "Server=s;Database=d" becomes
        ''' "Server=s;Database=d;Workstation ID=WEB01". SQL Server then reports that name as the
        ''' client host.
        ''' </summary>
        Private Shared Function AppendWorkstationIdToConnectionString(ConnectionString As String) As String
            '*** Does the connection string already contain "workstation id"?
            If ConnectionString.ToLower.Contains("workstation id") Then
                '*** Yes, the connection string already contains workstation it.
                Return ConnectionString
            End If

            '*** Does the connection string already end with a semicolon?
            If Not ConnectionString.Trim().EndsWith(";") Then
                '*** No, append the semicolon
                ConnectionString &= ";"
            End If

            ' Trim is applied only for the test. For example, "x; " gets no extra semicolon and
            ' stays "x; Workstation ID=...".
            Return ConnectionString & "Workstation ID=" & System.Environment.MachineName
        End Function
    End Class

End Namespace
