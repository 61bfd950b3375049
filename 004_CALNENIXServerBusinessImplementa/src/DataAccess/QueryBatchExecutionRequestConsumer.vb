Imports CALNENIX.Server.BusinessMessages

Namespace DataAccess

    ''' <summary>
    ''' Consumer for the class: QueryBatchExecutionRequest
    ''' </summary>
    ''' <remarks></remarks>
    Public Class QueryBatchExecutionRequestConsumer
        Implements Messaging.ISynchronousMessageProcessor

#Region " Process Sync "

        ''' <summary>
        ''' Executes a batch Sql Query synchronously and returns a succeful result.
        ''' </summary>
        ''' <remarks></remarks>
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync

            Dim request As BusinessMessages.DataAccess.QueryBatchExecutionRequest = DirectCast(message, BusinessMessages.DataAccess.QueryBatchExecutionRequest)
            Dim response As New BusinessMessages.DataAccess.QueryBatchExecutionResponse

            Dim queryResultCollection As SqlObjects.IQueryResult = Nothing

            Using executionContext As Server.DataAccess.SQLObjects.ISqlContext = Server.DataAccess.SQLObjects.QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(request.NetworkAccessToken, Nothing, IsolationLevel.Unspecified)
                PADSSAuditLogging.PADSSAuditLoggingService.LogSQLEvent(CType(DirectCast(message, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation, request.QueryRequestCollection)
                response.QueryResultCollection = executionContext.Execute(request.QueryRequestCollection, True)
            End Using

            Return response

        End Function

#End Region

    End Class

End Namespace
