Imports CALNENIX.Common
Namespace Server.UniversalPaymentHandler.Messages
  ''' <summary>
  ''' Represents a request for a customer profile.
  ''' </summary>
  <Serializable()>
  Public Class CustomerProfileRequest
    Inherits Request

    ''' <summary>
    ''' Always CUSTOMER-PROFILE. It is read-only and computed, never set by callers.
    ''' </summary>
    Public ReadOnly Property TransactionType As String
      Get
        Return "CUSTOMER-PROFILE"
      End Get
    End Property
    Public Property OriginalTransactionReference As String

  End Class

End Namespace
