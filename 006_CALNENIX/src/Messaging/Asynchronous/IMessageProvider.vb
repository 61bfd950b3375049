Imports System.Threading

Namespace Messaging.Asynchronous

  ''' <summary>
  ''' Defines the interface of the message storage, which safe stores response message and propretely handles any exceptions which were thrown during transmission and/or processing.
  ''' </summary>
  Public Interface IMessageProvider

    ''' <summary>
    ''' Gets the response containing operation result. If any exceptions thrown during transmission and/or processing - throws them back in the same thread context.
    ''' </summary>
    Function GetResponseOrRaiseException() As IMessage

  End Interface
End Namespace
