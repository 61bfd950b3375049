Namespace Messaging.Asynchronous

  ''' <summary>
  ''' Holds the response of an asynchronous operation, or the exception that ended it, and hands it back on request.
  ''' </summary>
  Public Class MessageProvider
    Implements IMessageProvider

    Private ReadOnly _response As IMessage
    Private ReadOnly _exception As Exception

    Public Sub New(ByVal response As IMessage)
      _response = response
    End Sub

    Public Sub New(ByVal exception As Exception)
      _exception = exception
    End Sub

    Public Function GetResponseOrRaiseException() As IMessage Implements IMessageProvider.GetResponseOrRaiseException
      If _exception IsNot Nothing Then
        Throw _exception
      End If
      Return _response
    End Function

  End Class

End Namespace
