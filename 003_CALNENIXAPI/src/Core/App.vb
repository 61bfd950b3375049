Imports CALNENIX.API.Core
Imports CALNENIX.Interfaces
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Server.BusinessMessages.DataAccess
Imports CALNENIX.SqlObjects

Namespace Global

    ''' <summary>
    ''' The business objects' way to the data: each call is a data access message sent through the
    ''' client's message processor (GlobalMessageDeliveryStrategyContainer) to the server, which runs
    ''' it on the database.
    ''' </summary>
    Public NotInheritable Class App

        Private Shared ReadOnly _Context As New BusinessContext
        Private Shared ReadOnly _ClockLock As New Object
        Private Shared _ServerClockOffset As TimeSpan?

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The organization, unit and user of the signed-in client.
        ''' </summary>
        Public Shared ReadOnly Property Context As BusinessContext
            Get
                Return _Context
            End Get
        End Property

        ''' <summary>
        ''' The database server's date and time: read from the server once, then kept as an offset
        ''' from the local clock.
        ''' </summary>
        Public Shared ReadOnly Property ServerDateTime As DateTime
            Get
                SyncLock _ClockLock
                    If Not _ServerClockOffset.HasValue Then
                        Dim Data As DataSet = GetData(New SimpleRequest("SERVER_DATE_TIME", "SELECT GETDATE() AS SERVER_DATE_TIME")).Unpack()
                        _ServerClockOffset = CDate(Data.Tables(0).Rows(0)(0)) - DateTime.Now
                    End If
                    Return DateTime.Now + _ServerClockOffset.Value
                End SyncLock
            End Get
        End Property

        Public Shared Function Execute(ByVal Request As IBaseRequest) As IQueryResult
            Return Execute(New QueryRequest(Request))
        End Function

        Public Shared Function Execute(ByVal Request As IQueryRequest) As IQueryResult
            Dim Message As New QueryRequestExecutionRequest
            Message.QueryRequest = Request
            Return DirectCast(Send(Message), QueryRequestExecutionResponse).QueryResult
        End Function

        Public Shared Function GetData(ByVal Request As SimpleRequest) As IResultSet
            Dim Requests As New RequestSet
            Requests.Add(Request)
            Return GetData(Requests)
        End Function

        Public Shared Function GetData(ByVal Requests As RequestSet) As IResultSet
            Dim Message As New OldGetDataRequest
            Message.Request = Requests
            Return DirectCast(Send(Message), OldGetDataResponse).Result
        End Function

        Private Shared Function Send(ByVal Message As IMessage) As IMessage
            Dim Processor As IMessageProcessor = GlobalMessageDeliveryStrategyContainer.MessageProcessor
            If Processor Is Nothing Then
                Throw New InvalidOperationException("No message processor is set up: set up the client before business objects reach the server.")
            End If
            Return Processor.ProcessSync(Message)
        End Function

    End Class

End Namespace
