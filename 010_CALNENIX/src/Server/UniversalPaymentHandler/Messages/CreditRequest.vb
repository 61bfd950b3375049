Imports CALNENIX.Common
Namespace Server.UniversalPaymentHandler.Messages
  ''' <summary>
  ''' Represents a request for crediting a transaction.
  ''' </summary>
  <Serializable()>
  Public Class CreditRequest
    Inherits Request

    ''' <summary>
    ''' Always CREDIT. It is computed on each read, so it cannot be set or altered.
    ''' </summary>
    Public ReadOnly Property TransactionType As String
      Get
        Return "CREDIT"
      End Get
    End Property

    ''' <summary>
    ''' The reference of the transaction that is being credited.
    ''' </summary>
    Public Property CaptureReference As String

  End Class

End Namespace
