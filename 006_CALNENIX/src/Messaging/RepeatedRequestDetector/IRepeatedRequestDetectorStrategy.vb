Namespace Messaging.RepeatedRequestDetector

  ''' <summary>
  ''' Defines the interface for a strategy which checks if specified message has been already processed.
  ''' </summary>
  Public Interface IRepeatedRequestDetectorStrategy

    ''' <summary>
    ''' Checks if the message was processed and if not marks it as processed.
    ''' </summary>
    ''' <param name="message">The message.</param>
    ''' <returns><c>true</c> if repeated request is detected, otherwise <c>false</c></returns>
    Function CheckIfProcessedAndMarkAsProcessed(ByVal message As IMessage) As Boolean

  End Interface

End Namespace
