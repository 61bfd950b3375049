' Handles a query-execution request by building an SQL execution context from the caller's network
' access token, recording the query in the audit log, and returning the query's result in a new
' response. The context is disposed by the Using block even when execution throws.
Imports CALNENIX.Server.BusinessMessages

Namespace DataAccess

    ''' <summary>
    ''' Consumer for the class: QueryRequestExecutionRequest
    ''' </summary>
    ''' <remarks></remarks>
    Public Class QueryRequestExecutionRequestConsumer
        Implements Messaging.ISynchronousMessageProcessor

#Region " Process Sync "

        ''' <summary>
        ''' Executes a Sql Query synchronously and returns a succeful result.
        ''' </summary>
        ''' <remarks></remarks>
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync

            Dim request As BusinessMessages.DataAccess.QueryRequestExecutionRequest = DirectCast(message, BusinessMessages.DataAccess.QueryRequestExecutionRequest)
            Dim response As New BusinessMessages.DataAccess.QueryRequestExecutionResponse

            Dim queryResult As SqlObjects.IQueryResult = Nothing

            ' The context is built with no explicit transaction, leaving the isolation level
            ' unspecified.
            Using executionContext As Server.DataAccess.SQLObjects.ISqlContext = Server.DataAccess.SQLObjects.QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(request.NetworkAccessToken, Nothing, IsolationLevel.Unspecified)
                PADSSAuditLogging.PADSSAuditLoggingService.LogSQLEvent(CType(DirectCast(message, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation, request.QueryRequest)
                ' The second argument is passed as True; the returned result is placed unchanged
                ' in the response.
                response.QueryResult = executionContext.Execute(request.QueryRequest, True)
            End Using

            Return response

        End Function

#End Region

    End Class

End Namespace
