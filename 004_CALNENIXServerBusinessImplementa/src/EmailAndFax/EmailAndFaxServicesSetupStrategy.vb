Imports CALNENIX.Server.BusinessMessages.EmailAndFax

Namespace EmailAndFax

    ''' <summary>
    ''' Implements psesudo static initialization for outbound services
    ''' </summary>
    ''' <remarks></remarks>
    Public Class EmailAndFaxServicesSetupStrategy
        Implements ExecutionEnvironment.IEnvironmentSetupStrategy

        ''' <summary>
        ''' Implements setup logic for this service
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
            Dim sendEmailConsumer As New SendEmailRequestConsumer

            Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(
                DirectCast(sendEmailConsumer, Messaging.ISynchronousMessageProcessor),
                GetType(SendEmailRequest).FullName)

        End Sub

    End Class

End Namespace
