Imports CALNENIX.Common
Namespace Server.UniversalPaymentHandler.Messages
  ''' <summary>
  ''' Represents a request for verifying a payment account.
  ''' </summary>
  <Serializable()>
  Public Class AccountVerificationRequest
    Inherits Request

    ''' <summary>
    ''' A fixed value with no backing field or setter, so every instance reports
    ''' ACCOUNT-VERIFICATION.
    ''' </summary>
    Public ReadOnly Property TransactionType As String
      Get
        Return "ACCOUNT-VERIFICATION"
      End Get
    End Property

    Public Property OriginalTransactionReference As String

  End Class

End Namespace
