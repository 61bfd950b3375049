Imports CALNENIX.Common
Namespace Server.UniversalPaymentHandler.Messages
  ''' <summary>
  ''' Represents a request for inquiring about a transaction.
  ''' </summary>
  <Serializable()>
  Public Class InquireRequest
    Inherits Request

    ''' <summary>
    ''' Always INQUIRE. It is computed on each read and has no setter.
    ''' </summary>
    Public ReadOnly Property TransactionType As String
      Get
        Return "INQUIRE"
      End Get
    End Property
    Public Property OriginalTransactionReference As String

  End Class

End Namespace
