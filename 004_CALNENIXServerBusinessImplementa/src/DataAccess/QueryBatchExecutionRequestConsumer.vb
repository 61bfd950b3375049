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

            ' a single-transaction batch (the default) stands or falls as a whole: it is committed only when every request succeeded, disposing the context rolls it back otherwise
            Dim singleTransaction As Boolean = request.QueryRequestCollection.QueryBatchExecutionTransactionMode = SqlObjects.QueryBatchExecutionTransactionMode.SingleTransaction

            Using executionContext As Server.DataAccess.SQLObjects.ISqlContext = Server.DataAccess.SQLObjects.QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(request.NetworkAccessToken, Nothing, If(singleTransaction, IsolationLevel.ReadCommitted, IsolationLevel.Unspecified))
                PADSSAuditLogging.PADSSAuditLoggingService.LogSQLEvent(CType(DirectCast(message, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation, request.QueryRequestCollection)
                response.QueryResultCollection = executionContext.Execute(request.QueryRequestCollection, Not singleTransaction)
                If singleTransaction AndAlso response.QueryResultCollection.Cast(Of SqlObjects.IQueryResult).All(Function(result) result.Success) Then
                    executionContext.Commit()
                End If
            End Using

            Return response

        End Function

#End Region

    End Class

End Namespace
