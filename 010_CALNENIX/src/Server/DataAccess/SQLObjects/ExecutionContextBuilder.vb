' Builds SqlContext objects for the data access layer. It passes the access token, environment
' settings and transaction isolation level straight to the SqlContext constructor and returns a
' new context on each call.
Imports System.Data
Imports CALNENIX.Server.DataAccess.SQLObjects.Options
Imports CALNENIX.Security

Namespace Server.DataAccess.SQLObjects
    Public Class ExecutionContextBuilder
        Implements IExecutionContextBuilder

        Public Function BuildExecutionContext(ByVal accessToken As IAccessToken, ByVal environmentSettings As EnvironmentSettings, ByVal transactionIsolationLevel As IsolationLevel) As ISqlContext Implements IExecutionContextBuilder.BuildExecutionContext
            Return New SqlContext(accessToken, environmentSettings, transactionIsolationLevel)
        End Function
    End Class
End Namespace
