' Contracts for running SqlObjects queries on the server. An IExecutionContextBuilder turns an
' access token, environment settings and an isolation level into an ISqlContext. That context
' executes single requests or collections and is disposed when done. Because autocommit defaults
' to False, the caller ends the work with Commit or Rollback. IQueryResultFactory builds the
' IQueryResult from a DataSet, messages and a row count. The warning ids are the event-log
' identifiers of query warnings.
Imports System.Collections.Specialized
Imports CALNENIX.Security
Imports CALNENIX.SqlObjects

Namespace Server.DataAccess.SQLObjects

    Public Interface ISqlContext
        Inherits IDisposable

        ''' <summary>
        ''' With autocommit False the statement joins the open work, and the caller must then call
        ''' Commit or Rollback itself.
        ''' </summary>
        Function Execute(ByVal queryRequest As IQueryRequest, Optional ByVal autocommit As Boolean = False) As IQueryResult
        Function Execute(ByVal queryRequests As QueryRequestCollection, Optional ByVal autocommit As Boolean = False) As QueryResultCollection
        Sub Commit()
        Sub Rollback()
        ReadOnly Property TransactionContext As ITransactionContext
        ReadOnly Property IsDisposed As Boolean
        ReadOnly Property EnvironmentSettings As Options.EnvironmentSettings
    End Interface

    Public Interface ITransactionContext
        ''' <summary>
        ''' The context exposes two levels, the one the request requires and the one its transaction
        ''' runs at, so a caller can compare them.
        ''' </summary>
        ReadOnly Property RequiredTransactionIsolationLevel As IsolationLevel
        ReadOnly Property TransactionIsolationLevel As IsolationLevel
    End Interface

    Public Interface IExecutionContextBuilder
        Function BuildExecutionContext(ByVal accessToken As IAccessToken, ByVal environmentSettings As Options.EnvironmentSettings, ByVal transactionIsolationLevel As IsolationLevel) As ISqlContext
    End Interface

    Public Interface IQueryResultFactory
        ''' <summary>
        ''' rowsAffected carries the count for statements that change rows, while dataSet carries
        ''' rows that are read.
        ''' </summary>
        Function CreateQueryResult(ByVal queryRequest As IQueryRequest, ByVal success As Boolean, ByVal dataSet As DataSet, ByVal userFriendErrorMessage As String, ByVal validationMessages As NameValueCollection, ByVal rowsAffected As Integer) As IQueryResult
    End Interface

    ''' <summary>
    ''' Event-log ids of the query warnings; the same numbers as QueryPerformanceLogging.C_EVENT_ID_*.
    ''' </summary>
    Public Enum WarningEventIdentifiers As Integer
        ''' <summary>
        ''' The ids run 60001 to 60006. They must keep matching the logging constants, so
        ''' renumbering one would change the ids that appear in the event log.
        ''' </summary>
        LogStoredProceduresScheduledProc = 60001
        LogInsertQueriesScheduledProc = 60002
        LogUpdateQueriesScheduledProc = 60003
        LogDeleteQueriesScheduledProc = 60004
        LogSelectQueryScheduledProc = 60005
        LogSelectQueryWithoutWhereClause = 60006
    End Enum

End Namespace
