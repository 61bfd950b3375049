Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class UpdateStatisticsResponse
        Inherits MessageWithAccessToken
        Implements IMessageProvider

        Public ReadOnly Property Success As Boolean
        ''' <summary>
        ''' Success is fixed at construction.
        ''' </summary>
        Public Sub New(Success As Boolean)
            _Success = Success
        End Sub

        ''' <summary>
        ''' The response is its own provider: returns itself and never raises, whatever Success holds.
        ''' </summary>
        Public Function GetResponseOrRaiseException() As IMessage Implements IMessageProvider.GetResponseOrRaiseException
            Return Me
        End Function

    End Class

End Namespace
